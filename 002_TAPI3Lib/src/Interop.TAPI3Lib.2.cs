#pragma warning disable CS0108 // Member hides inherited member; missing new keyword
#pragma warning disable CS0114 // Member hides inherited member; missing override keyword
#pragma warning disable CS0465 // Introducing a 'Finalize' method can interfere with destructor invocation
#pragma warning disable CS0660 // Defines == or != operator but does not override Object.Equals(object o)
#pragma warning disable CS0661 // Defines == or != operator but does not override Object.GetHashCode()
#pragma warning disable CA1416 // This call site is reachable on all platforms
#pragma warning disable CA1822 // Make member static
#pragma warning disable 0169 // Suppress "CS0169 The field xxx is never used" compiler warning. Justification: Some interop interfaces contain unused fields.
namespace TAPI3Lib {
    
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("161A4A56-1E99-4B3F-A46A-168F38A5EE4C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITBasicCallControl2 : ITBasicCallControl {
        [System.Runtime.InteropServices.DispIdAttribute(131075)]
        void Connect(bool fSync);
        [System.Runtime.InteropServices.DispIdAttribute(131076)]
        void Answer();
        [System.Runtime.InteropServices.DispIdAttribute(131077)]
        void Disconnect(DISCONNECT_CODE code);
        [System.Runtime.InteropServices.DispIdAttribute(131078)]
        void Hold(bool fHold);
        [System.Runtime.InteropServices.DispIdAttribute(131079)]
        void HandoffDirect(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pApplicationName);
        [System.Runtime.InteropServices.DispIdAttribute(131080)]
        void HandoffIndirect(int lMediaType);
        [System.Runtime.InteropServices.DispIdAttribute(131081)]
        void Conference(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITBasicCallControl pCall, 
            bool fSync);
        [System.Runtime.InteropServices.DispIdAttribute(131082)]
        void Transfer(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITBasicCallControl pCall, 
            bool fSync);
        [System.Runtime.InteropServices.DispIdAttribute(131083)]
        void BlindTransfer(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress);
        [System.Runtime.InteropServices.DispIdAttribute(131084)]
        void SwapHold(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITBasicCallControl pCall);
        [System.Runtime.InteropServices.DispIdAttribute(131085)]
        void ParkDirect(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pParkAddress);
        [System.Runtime.InteropServices.DispIdAttribute(131086)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ParkIndirect();
        [System.Runtime.InteropServices.DispIdAttribute(131087)]
        void Unpark();
        [System.Runtime.InteropServices.DispIdAttribute(131088)]
        void SetQOS(
            int lMediaType, 
            QOS_SERVICE_LEVEL ServiceLevel);
        [System.Runtime.InteropServices.DispIdAttribute(131091)]
        void Pickup(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pGroupID);
        [System.Runtime.InteropServices.DispIdAttribute(131092)]
        void Dial(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress);
        [System.Runtime.InteropServices.DispIdAttribute(131093)]
        void Finish(FINISH_MODE finishMode);
        [System.Runtime.InteropServices.DispIdAttribute(131094)]
        void RemoveFromConference();
        [System.Runtime.InteropServices.DispIdAttribute(131095)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITTerminal RequestTerminal(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrTerminalClassGUID, 
            int lMediaType, 
            TERMINAL_DIRECTION Direction);
        [System.Runtime.InteropServices.DispIdAttribute(131096)]
        void SelectTerminalOnCall(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITTerminal pTerminal);
        [System.Runtime.InteropServices.DispIdAttribute(131097)]
        void UnselectTerminalOnCall(
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITTerminal pTerminal);
    }

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("A3C1544E-5B92-11D1-8F4E-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITCallHub {
        //
        // Summary:
        //     Clears the call hub.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void Clear();
        //
        // Summary:
        //     Enumerates the calls in the call hub.
        //
        // Returns:
        //     A pointer to a pointer to an IEnumCall interface.
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumCall EnumerateCalls();
        //
        // Summary:
        //     Gets the calls in the call hub.
        //
        // Returns:
        //     A variant holding the calls.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        object Calls { [System.Runtime.InteropServices.DispIdAttribute(3)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] get; }
        //
        // Summary:
        //     Gets the number of calls in the call hub.
        //
        // Returns:
        //     The number of calls.
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int NumCalls { [System.Runtime.InteropServices.DispIdAttribute(4)] get; }
        //
        // Summary:
        //     Gets the call hub state.
        //
        // Returns:
        //     A call hubs state.
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        CALLHUB_STATE State { [System.Runtime.InteropServices.DispIdAttribute(5)] get; }
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("A3C15451-5B92-11D1-8F4E-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4352)]
    public interface ITCallHubEvent {
        //
        // Summary:
        //     Gets the type of the event on a call hub.
        //
        // Returns:
        //     A call hub event.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        CALLHUB_EVENT Event { [System.Runtime.InteropServices.DispIdAttribute(1)] get; }
        //
        // Summary:
        //     Gets a dispatch interface representing the call hub for an event on a call hub.
        //
        // Returns:
        //     A call hub for an event on a call hub.
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        ITCallHub CallHub { [System.Runtime.InteropServices.DispIdAttribute(2)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets a dispatch interface representing the call for an event on a call hub.
        //
        // Returns:
        //     The call for an event on a call hub.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        ITCallInfo Call { [System.Runtime.InteropServices.DispIdAttribute(3)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [System.Runtime.InteropServices.ComConversionLossAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("350F85D1-1227-11D3-83D4-00C04FB6809F")]
    public interface ITCallInfo {
        //
        // Summary:
        //     Gets the address object on which the call exists.
        //
        // Returns:
        //     The address of the call.
        [System.Runtime.InteropServices.DispIdAttribute(65537)]
        ITAddress Address { [System.Runtime.InteropServices.DispIdAttribute(65537)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets the call state of a call info object.
        //
        // Returns:
        //     A call info state.
        [System.Runtime.InteropServices.DispIdAttribute(65538)]
        CALL_STATE CallState { [System.Runtime.InteropServices.DispIdAttribute(65538)] get; }
        //
        // Summary:
        //     Gets a call info privilege level.
        //
        // Returns:
        //     A call info privilege level.
        [System.Runtime.InteropServices.DispIdAttribute(65539)]
        CALL_PRIVILEGE Privilege { [System.Runtime.InteropServices.DispIdAttribute(65539)] get; }
        //
        // Summary:
        //     Gets a call hub for a call information.
        //
        // Returns:
        //     A call hub for a call information.
        [System.Runtime.InteropServices.DispIdAttribute(65540)]
        ITCallHub CallHub { [System.Runtime.InteropServices.DispIdAttribute(65540)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets or sets a numeric call information value.
        [System.Runtime.CompilerServices.IndexerName("CallInfoLong")]
        [System.Runtime.InteropServices.DispIdAttribute(65541)]
        int this[CALLINFO_LONG CallInfoLong] { [System.Runtime.InteropServices.DispIdAttribute(65541)] get; [System.Runtime.InteropServices.DispIdAttribute(65541)] set; }
        //
        // Summary:
        //     Gets a call information string.
        //
        // Parameters:
        //   CallInfoString:
        //     A call information string.
        //
        // Returns:
        //     A call information string.
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        string get_CallInfoString(
                    CALLINFO_STRING CallInfoString);
        //
        // Summary:
        //     Sets a call information string.
        //
        // Parameters:
        //   CallInfoString:
        //     A call information string.
        //
        //   ppCallInfoString:
        //     A call information string.
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        void set_CallInfoString(
            CALLINFO_STRING CallInfoString, 
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ppCallInfoString);
        //
        // Summary:
        //     Gets a call information buffer.
        //
        // Parameters:
        //   CallInfoBuffer:
        //     A call information buffer.
        //
        // Returns:
        //     A call information buffer.
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        object get_CallInfoBuffer(
                    CALLINFO_BUFFER CallInfoBuffer);
        //
        // Summary:
        //     Sets a call information buffer.
        //
        // Parameters:
        //   CallInfoBuffer:
        //     A call information buffer.
        //
        //   ppCallInfoBuffer:
        //     A pointer to a call information buffer.
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        void set_CallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object ppCallInfoBuffer);
        //
        // Summary:
        //     Returns a call information buffer.
        //
        //
        // Parameters:
        //   CallInfoBuffer:
        //     Retrieves a buffer from the call info object.
        //
        //   pdwSize:
        //     Specifies the size of the buffer.
        //
        //   ppCallInfoBuffer:
        //     Returns the buffer.
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.InteropServices.DispIdAttribute(65544)]
        void GetCallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            out uint pdwSize, 
            [System.Runtime.InteropServices.Out] System.IntPtr ppCallInfoBuffer);
        //
        // Summary:
        //     Sets the call information buffer.
        //
        // Parameters:
        //   CallInfoBuffer:
        //     Retrieves a buffer from the call information object.
        //
        //   dwSize:
        //     Specifies the size of the buffer.
        //
        //   pCallInfoBuffer:
        //     Specifies the buffer.
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.InteropServices.DispIdAttribute(65545)]
        void SetCallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            uint dwSize, 
            ref byte pCallInfoBuffer);
        //
        // Summary:
        //     Releases the UserUser information of the call.
        [System.Runtime.InteropServices.DispIdAttribute(65546)]
        void ReleaseUserUserInfo();
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("94D70CA6-7AB0-4DAA-81CA-B8F8643FAEC1")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITCallInfo2 : ITCallInfo {
        [System.Runtime.InteropServices.DispIdAttribute(65537)]
        ITAddress Address { [System.Runtime.InteropServices.DispIdAttribute(65537)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        [System.Runtime.InteropServices.DispIdAttribute(65538)]
        CALL_STATE CallState { [System.Runtime.InteropServices.DispIdAttribute(65538)] get; }
        [System.Runtime.InteropServices.DispIdAttribute(65539)]
        CALL_PRIVILEGE Privilege { [System.Runtime.InteropServices.DispIdAttribute(65539)] get; }
        [System.Runtime.InteropServices.DispIdAttribute(65540)]
        ITCallHub CallHub { [System.Runtime.InteropServices.DispIdAttribute(65540)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        [System.Runtime.CompilerServices.IndexerName("CallInfoLong")]
        [System.Runtime.InteropServices.DispIdAttribute(65541)]
        int this[CALLINFO_LONG CallInfoLong] { [System.Runtime.InteropServices.DispIdAttribute(65541)] get; [System.Runtime.InteropServices.DispIdAttribute(65541)] set; }
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_CallInfoString(
                    CALLINFO_STRING CallInfoString);
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        void set_CallInfoString(
            CALLINFO_STRING CallInfoString, 
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ppCallInfoString);
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object get_CallInfoBuffer(
                    CALLINFO_BUFFER CallInfoBuffer);
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        void set_CallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object ppCallInfoBuffer);
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.InteropServices.DispIdAttribute(65544)]
        void GetCallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            out uint pdwSize, 
            [System.Runtime.InteropServices.Out] System.IntPtr ppCallInfoBuffer);
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.InteropServices.DispIdAttribute(65545)]
        void SetCallInfoBuffer(
            CALLINFO_BUFFER CallInfoBuffer, 
            uint dwSize, 
            ref byte pCallInfoBuffer);
        [System.Runtime.InteropServices.DispIdAttribute(65546)]
        void ReleaseUserUserInfo();
        //
        // Summary:
        //     Gets whether an event is enabled for the call.
        [System.Runtime.InteropServices.DispIdAttribute(65547)]
        bool get_EventFilter(
            TAPI_EVENT TapiEvent, 
            int lSubEvent);
        //
        // Summary:
        //     Enables or disables an event for the call.
        [System.Runtime.InteropServices.DispIdAttribute(65547)]
        void set_EventFilter(
            TAPI_EVENT TapiEvent, 
            int lSubEvent, 
            bool pEnable);
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5D4B65F9-E51C-11D1-A02F-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4352)]
    public interface ITCallInfoChangeEvent {
        //
        // Summary:
        //     Gets an ITCallInfo interface that represents the call that experienced the change
        //     state. This is the cause of the event.
        //
        // Returns:
        //     A pointer to an ITCallInfo interface representing the call that reported this
        //     change state event.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITCallInfo Call { [System.Runtime.InteropServices.DispIdAttribute(1)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Determines the cause of this call information change notification event.
        //
        // Returns:
        //     A cause of the current call information change.
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        CALLINFOCHANGE_CAUSE Cause { [System.Runtime.InteropServices.DispIdAttribute(2)] get; }
        //
        // Summary:
        //     Gets the callback instance parameter that was passed to the ITTAPIDispatchEventNotification::Event
        //     method when this event notification was delivered to the application.
        //
        //
        // Returns:
        //     A callback instance parameter.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int CallbackInstance { [System.Runtime.InteropServices.DispIdAttribute(3)] get; }
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("FF36B87F-EC3A-11D0-8EE4-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITCallMediaEvent {
        //
        // Summary:
        //     Gets a call that is affected by a media operation.
        //
        // Returns:
        //     A call that is affected by a media operation.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITCallInfo Call { [System.Runtime.InteropServices.DispIdAttribute(1)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets the event type indicated by the current call that involves a media operation.
        //
        //
        // Returns:
        //     An event type.
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        CALL_MEDIA_EVENT Event { [System.Runtime.InteropServices.DispIdAttribute(2)] get; }
        //
        // Summary:
        //     Gets status information in an HRESULT format.
        //
        // Returns:
        //     A status information in an HRESULT format.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int Error { [System.Runtime.InteropServices.DispIdAttribute(3)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)] get; }
        //
        // Summary:
        //     Gets the terminal used for the call that involves a media operation.
        //
        // Returns:
        //     The terminal used for the call that involves a media operation.
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        ITTerminal Terminal { [System.Runtime.InteropServices.DispIdAttribute(4)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets the stream used for the call that involves a media operation.
        //
        // Returns:
        //     The stream used for the call that involves a media operation.
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        ITStream Stream { [System.Runtime.InteropServices.DispIdAttribute(5)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets an event cause indicated in a call that involves a media operation.
        //
        //
        // Returns:
        //     An event cause.
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        CALL_MEDIA_EVENT_CAUSE Cause { [System.Runtime.InteropServices.DispIdAttribute(6)] get; }
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("895801DF-3DD6-11D1-8F30-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITCallNotificationEvent {
        //
        // Summary:
        //     Gets the call that experienced a notification event.
        //
        // Returns:
        //     The call that experienced a notification event.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITCallInfo Call { [System.Runtime.InteropServices.DispIdAttribute(1)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets the call notification event that was raised for a call.
        //
        // Returns:
        //     The call notification event that was raised for a call.
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        CALL_NOTIFICATION_EVENT Event { [System.Runtime.InteropServices.DispIdAttribute(2)] get; }
        //
        // Summary:
        //     Gets the callback instance parameter that was passed to the ITTAPIDispatchEventNotification::Event
        //     method when this event notification was delivered to the application.
        //
        //
        // Returns:
        //     A callback instance parameter.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int CallbackInstance { [System.Runtime.InteropServices.DispIdAttribute(3)] get; }
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("62F47097-95C9-11D0-835D-00AA003CCABD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface ITCallStateEvent {
        //
        // Summary:
        //     Gets the call whose state changed.
        //
        // Returns:
        //     The call whose state changed.
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITCallInfo Call { [System.Runtime.InteropServices.DispIdAttribute(1)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        //
        // Summary:
        //     Gets the state of the call.
        //
        // Returns:
        //     The state of the call.
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        CALL_STATE State { [System.Runtime.InteropServices.DispIdAttribute(2)] get; }
        //
        // Summary:
        //     Gets the cause of the call state event.
        //
        // Returns:
        //     The cause of the call state event.
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        CALL_STATE_EVENT_CAUSE Cause { [System.Runtime.InteropServices.DispIdAttribute(3)] get; }
        //
        // Summary:
        //     Gets the callback instance parameter that was passed to the ITTAPIDispatchEventNotification::Event
        //     method when this event notification was delivered to the application.
        //
        //
        // Returns:
        //     The instance of the callback.
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int CallbackInstance { [System.Runtime.InteropServices.DispIdAttribute(4)] get; }
    }
}
