/*
 * Exposes the TAPI 3 telephony COM types to .NET. TAPIClass is the creatable root object that
 * initializes TAPI, enumerates addresses and call hubs, and registers for call notifications, and
 * RequestMakeCallClass is a creatable object for assisted-telephony dialing. The interfaces
 * describe terminals, terminal support and events, and the enums carry integer values across the
 * COM boundary. Every method and getter is an extern InternalCall, so the runtime forwards each
 * call to the native COM object instead of running managed code. A TAPIClass instance must have
 * Initialize called before its other members are used, and Shutdown called when it is finished.
 */
#pragma warning disable 1591

namespace TAPI3Lib
{
    /// <summary>
    /// Creatable COM class (TypeLibType 2 is FCanCreate) implementing ITRequest and
    /// RequestMakeCall. ClassInterface 0 is ClassInterfaceType.None, so no extra class interface is
    /// generated and callers reach the object only through those interfaces. The GUID is the class
    /// identifier used to create the native object, so it must stay exactly as written.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("AC48FFE0-F8C4-11D1-A030-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class RequestMakeCallClass : ITRequest, RequestMakeCall
    {
        
        /// <summary>
        /// All four strings are marshalled in only, as BSTRs. In TAPI assisted telephony the
        /// destination address is what gets dialed, while the application name, called party and
        /// comment are descriptive text carried with the request. A failing HRESULT reaches the
        /// caller as an exception through the runtime's usual HRESULT translation.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void MakeCall([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pDestAddress, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pAppName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pCalledParty, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pComment);
    }

    /// <summary>
    /// Extends ITTAPIObjectEvent with a Phone property; TypeLibType 4352 is FDispatchable plus
    /// FOleAutomation. The four base members are redeclared with new ahead of Phone because the CLR
    /// builds a COM interface's vtable from its own declaration order, so removing or reordering
    /// them would send calls to the wrong slot.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("359DDA6E-68CE-4383-BF0B-169133C41B46")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4352)))]
    public interface ITTAPIObjectEvent2 : ITTAPIObjectEvent
    {
        
        /// <summary>
        /// Occupies the same first slot as the base TAPIObject and returns the TAPI object that
        /// raised the event as a COM interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        new TAPI TAPIObject
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The native int is read directly as TAPIOBJECT_EVENT, so the enum's numbering must match
        /// the native values one for one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        new TAPIOBJECT_EVENT Event
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The address the event concerns, as an interface pointer; meaningful for the
        /// address-related TAPIOBJECT_EVENT values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        new ITAddress Address
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Plain int passed straight through from the native object; it keeps the base interface's
        /// fourth slot so that Phone lands after it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        new int CallbackInstance
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The only member added over the base interface, so it takes the slot after
        /// CallbackInstance; it gives the phone device involved, which is relevant for the
        /// TE_PHONECREATE and TE_PHONEREMOVE values of Event.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        ITPhone Phone
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }

    /// <summary>
    /// Adds pluggable-terminal discovery to ITTerminalSupport. TypeLibType 4160 is FDual plus
    /// FDispatchable, so callers can use either the vtable or IDispatch. The six base members are
    /// repeated first with the same DispIds, which keeps both the vtable slots and the dispatch IDs
    /// identical to the base interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F3EB39BC-1B1F-4E99-A0C0-56305C4DD591")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITTerminalSupport2 : ITTerminalSupport
    {
        
        /// <summary>
        /// Marshalled as a VARIANT (UnmanagedType.Struct), so the managed object holds a collection
        /// meant for automation callers; EnumerateStaticTerminals gives the same terminals as an
        /// enumerator.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(393217)]
        new object StaticTerminals
        {
            [System.Runtime.InteropServices.DispIdAttribute(393217)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// TypeLibFunc 64 is FHidden, which hides the enumerator form from automation browsers;
        /// automation clients use the VARIANT property instead.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new IEnumTerminal EnumerateStaticTerminals();
        
        /// <summary>
        /// VARIANT collection of the dynamic terminal classes, whose class strings are what
        /// CreateTerminal accepts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(393219)]
        new object DynamicTerminalClasses
        {
            [System.Runtime.InteropServices.DispIdAttribute(393219)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Hidden enumerator counterpart of DynamicTerminalClasses.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393220)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new IEnumTerminalClass EnumerateDynamicTerminalClasses();
        
        /// <summary>
        /// Builds a dynamic terminal from a class identifier passed as a BSTR string, an int media
        /// type and a direction; in TAPI the media type names a single media bit.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(393221)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new ITTerminal CreateTerminal([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pTerminalClass, [System.Runtime.InteropServices.InAttribute()] int lMediaType, [System.Runtime.InteropServices.InAttribute()] TERMINAL_DIRECTION Direction);
        
        /// <summary>
        /// Returns the default static terminal for one media type and direction, with the same int
        /// media-type convention as CreateTerminal.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(393222)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new ITTerminal GetDefaultStaticTerminal([System.Runtime.InteropServices.InAttribute()] int lMediaType, [System.Runtime.InteropServices.InAttribute()] TERMINAL_DIRECTION Direction);
        
        /// <summary>
        /// First member beyond the base interface; a VARIANT collection of pluggable terminal
        /// superclasses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(393223)]
        object PluggableSuperclasses
        {
            [System.Runtime.InteropServices.DispIdAttribute(393223)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Hidden enumerator form of PluggableSuperclasses.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393224)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumPluggableSuperclassInfo EnumeratePluggableSuperclasses();
        
        /// <summary>
        /// IndexerName compiles this indexer as a property named PluggableTerminalClasses to match
        /// the COM property, while C# callers write support[superclass, mediaType]. Here the
        /// superclass is a BSTR string, whereas EnumeratePluggableTerminalClasses takes a Guid.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("PluggableTerminalClasses")]
        [System.Runtime.InteropServices.DispIdAttribute(393225)]
        object this[[System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrTerminalSuperclass, [System.Runtime.InteropServices.InAttribute()] int lMediaType]
        {
            [System.Runtime.InteropServices.DispIdAttribute(393225)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Same query as the PluggableTerminalClasses indexer, but as a hidden enumerator and with
        /// the superclass given as a Guid passed by value.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393226)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumPluggableTerminalClassInfo EnumeratePluggableTerminalClasses([System.Runtime.InteropServices.InAttribute()] System.Guid iidTerminalSuperclass, [System.Runtime.InteropServices.InAttribute()] int lMediaType);
    }

    /// <summary>
    /// Dual, dispatchable event interface describing a detected tone on a call: the call, an
    /// application value, a tick count and a callback instance.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("407E0FAF-D047-4753-B0C6-8E060373FECD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITToneDetectionEvent
    {
        
        /// <summary>
        /// The call on which the tone was detected, as an ITCallInfo interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITCallInfo Call
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Int chosen by the application when it asked for tone detection and handed back here, so
        /// a handler can match the event to its request.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int AppSpecific
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// As a 32-bit int any counter eventually wraps; subtracting two readings in unchecked
        /// arithmetic still gives the elapsed count across the wrap.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int TickCount
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int CallbackInstance
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }

    /// <summary>
    /// Creatable root coclass of TAPI 3. ComSourceInterfaces lists the event source interfaces as
    /// null-separated names ending in a double null, and the two _Event interfaces it implements
    /// are what let .NET code subscribe to those events. It also implements ITTAPICallCenter, whose
    /// EnumerateAgentHandlers is the last member.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("21D6D48E-A88B-11D0-83DD-00AA003CCABD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("TAPI3Lib.ITTAPIDispatchEventNotification\0TAPI3Lib.ITTAPIEventNotification\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class TAPIClass : ITTAPI, TAPI, ITTAPIDispatchEventNotification_Event, ITTAPICallCenter, ITTAPIEventNotification_Event
    {
        
        /// <summary>
        /// Must succeed before addresses, call hubs or registrations are used; a failure arrives as
        /// an exception from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65549)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Initialize();
        
        /// <summary>
        /// Ends the TAPI session that Initialize began on this object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Shutdown();
        
        /// <summary>
        /// Hidden enumerator of ITAddress objects; the set of addresses can change, as the
        /// TE_ADDRESSCREATE and TE_ADDRESSREMOVE events report.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65538)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IEnumAddress EnumerateAddresses();
        
        /// <summary>
        /// Requests call events on one address. fMonitor and fOwner choose monitor or owner
        /// privilege for calls, lMediaTypes is a media-type bitmask, and lCallbackInstance is an
        /// application value returned with the events. The int result is the registration handle
        /// that UnregisterNotifications takes, so it must be kept to undo the registration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65539)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int RegisterCallNotifications([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ITAddress pAddress, [System.Runtime.InteropServices.InAttribute()] bool fMonitor, [System.Runtime.InteropServices.InAttribute()] bool fOwner, [System.Runtime.InteropServices.InAttribute()] int lMediaTypes, [System.Runtime.InteropServices.InAttribute()] int lCallbackInstance);
        
        /// <summary>
        /// Takes the handle returned by RegisterCallNotifications and ends that registration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65540)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void UnregisterNotifications([System.Runtime.InteropServices.InAttribute()] int lRegister);
        
        /// <summary>
        /// Hidden enumerator of the call hubs that TAPI is tracking; what appears depends on
        /// SetCallHubTracking.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IEnumCallHub EnumerateCallHubs();
        
        /// <summary>
        /// pAddresses is marshalled as a VARIANT, so the caller passes the addresses as a plain
        /// object; bTracking switches tracking on or off for them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetCallHubTracking([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object pAddresses, [System.Runtime.InteropServices.InAttribute()] bool bTracking);
        
        /// <summary>
        /// Unlike the other enumerators, this one returns through an out parameter and yields
        /// IEnumUnknown, so each element must be queried for the interface the caller wants.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65544)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void EnumeratePrivateTAPIObjects([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out IEnumUnknown ppEnumUnknown);
        
        /// <summary>
        /// Registers this application as a recipient of assisted-telephony requests such as
        /// RequestMakeCallClass.MakeCall when fEnable is true, and removes the registration when it
        /// is false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65546)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RegisterRequestRecipient([System.Runtime.InteropServices.InAttribute()] int lRegistrationInstance, [System.Runtime.InteropServices.InAttribute()] int lRequestMode, [System.Runtime.InteropServices.InAttribute()] bool fEnable);
        
        /// <summary>
        /// Identifies the application by file name as a BSTR; fPriority sets or clears its priority
        /// for assisted-telephony requests.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65547)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAssistedTelephonyPriority([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pAppFilename, [System.Runtime.InteropServices.InAttribute()] bool fPriority);
        
        /// <summary>
        /// Like SetAssistedTelephonyPriority but scoped to one int media type, so priority can
        /// differ between media types for the same file name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65548)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetApplicationPriority([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pAppFilename, [System.Runtime.InteropServices.InAttribute()] int lMediaType, [System.Runtime.InteropServices.InAttribute()] bool fPriority);
        
        /// <summary>
        /// Hidden enumerator of call-center agent handlers, supplied through the ITTAPICallCenter
        /// side of the class.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IEnumAgentHandler EnumerateAgentHandlers();
    }

    /// <summary>
    /// Dual, dispatchable read-only description of a terminal, the endpoint that produces or
    /// consumes a call's media, exposed through six getters with DispIds 1 to 6.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("B1EFC38A-9355-11D0-835C-00AA003CCABD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITTerminal
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        string Name
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Current TERMINAL_STATE, read from the native int as the enum.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TERMINAL_STATE State
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        TERMINAL_TYPE TerminalType
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Class identifier as a BSTR string, the same kind of string that CreateTerminal accepts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        string TerminalClass
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Int media type of the terminal, in the same convention as the lMediaType parameters of
        /// ITTerminalSupport.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        int MediaType
        {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Whether the terminal captures, renders or works in both directions, as
        /// TERMINAL_DIRECTION.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        TERMINAL_DIRECTION Direction
        {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// Base TAPI object event interface. ITTAPIObjectEvent2 repeats these four members in this
    /// exact order and adds Phone, so the order here fixes the vtable of both interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F4854D48-937A-11D1-BB58-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITTAPIObjectEvent
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TAPI TAPIObject
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Selects which of the TAPIOBJECT_EVENT cases occurred and so which other properties are
        /// meaningful.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TAPIOBJECT_EVENT Event
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        ITAddress Address
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Plain int passed through from the native event object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int CallbackInstance
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }

    /// <summary>
    /// Base terminal-support interface; ITTerminalSupport2 redeclares all six members with these
    /// same DispIds before adding its own.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("B1EFC385-9355-11D0-835C-00AA003CCABD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITTerminalSupport
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(393217)]
        object StaticTerminals
        {
            [System.Runtime.InteropServices.DispIdAttribute(393217)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumTerminal EnumerateStaticTerminals();
        
        [System.Runtime.InteropServices.DispIdAttribute(393219)]
        object DynamicTerminalClasses
        {
            [System.Runtime.InteropServices.DispIdAttribute(393219)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(393220)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumTerminalClass EnumerateDynamicTerminalClasses();
        
        [System.Runtime.InteropServices.DispIdAttribute(393221)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITTerminal CreateTerminal([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pTerminalClass, [System.Runtime.InteropServices.InAttribute()] int lMediaType, [System.Runtime.InteropServices.InAttribute()] TERMINAL_DIRECTION Direction);
        
        [System.Runtime.InteropServices.DispIdAttribute(393222)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITTerminal GetDefaultStaticTerminal([System.Runtime.InteropServices.InAttribute()] int lMediaType, [System.Runtime.InteropServices.InAttribute()] TERMINAL_DIRECTION Direction);
    }

    /// <summary>
    /// Phone event kinds numbered 0 to 11, matching the native values.
    /// </summary>
    public enum PHONE_EVENT
    {

        PE_DISPLAY = 0,

        PE_LAMPMODE = 1,

        PE_RINGMODE = 2,

        PE_RINGVOLUME = 3,

        PE_HOOKSWITCH = 4,

        PE_CAPSCHANGE = 5,

        PE_BUTTON = 6,

        PE_CLOSE = 7,

        PE_NUMBERGATHERED = 8,

        PE_DIALING = 9,

        PE_ANSWER = 10,

        PE_DISCONNECT = 11,

        /// <summary>
        /// Shares 11 with PE_DISCONNECT, so it serves as an upper bound for range checks rather
        /// than a separate event; because two names share the value, ToString on 11 may print
        /// either one.
        /// </summary>
        PE_LASTITEM = 11,
    }

    /// <summary>
    /// Values 0 to 6 are read from the Event property of ITTAPIObjectEvent; TE_PHONECREATE and
    /// TE_PHONEREMOVE go with the Phone property of ITTAPIObjectEvent2.
    /// </summary>
    public enum TAPIOBJECT_EVENT
    {

        TE_ADDRESSCREATE = 0,

        TE_ADDRESSREMOVE = 1,

        TE_REINIT = 2,

        TE_TRANSLATECHANGE = 3,

        TE_ADDRESSCLOSE = 4,

        TE_PHONECREATE = 5,

        TE_PHONEREMOVE = 6,
    }

    /// <summary>
    /// Contiguous values 0 to 47 describing what a phone button does; PBF_NONE is 46 and is not the
    /// highest value, since PBF_SEND follows it.
    /// </summary>
    public enum PHONE_BUTTON_FUNCTION
    {

        PBF_UNKNOWN = 0,

        PBF_CONFERENCE = 1,

        PBF_TRANSFER = 2,

        PBF_DROP = 3,

        PBF_HOLD = 4,

        PBF_RECALL = 5,

        PBF_DISCONNECT = 6,

        PBF_CONNECT = 7,

        PBF_MSGWAITON = 8,

        PBF_MSGWAITOFF = 9,

        PBF_SELECTRING = 10,

        PBF_ABBREVDIAL = 11,

        PBF_FORWARD = 12,

        PBF_PICKUP = 13,

        PBF_RINGAGAIN = 14,

        PBF_PARK = 15,

        PBF_REJECT = 16,

        PBF_REDIRECT = 17,

        PBF_MUTE = 18,

        PBF_VOLUMEUP = 19,

        PBF_VOLUMEDOWN = 20,

        PBF_SPEAKERON = 21,

        PBF_SPEAKEROFF = 22,

        PBF_FLASH = 23,

        PBF_DATAON = 24,

        PBF_DATAOFF = 25,

        PBF_DONOTDISTURB = 26,

        PBF_INTERCOM = 27,

        PBF_BRIDGEDAPP = 28,

        PBF_BUSY = 29,

        PBF_CALLAPP = 30,

        PBF_DATETIME = 31,

        PBF_DIRECTORY = 32,

        PBF_COVER = 33,

        PBF_CALLID = 34,

        PBF_LASTNUM = 35,

        PBF_NIGHTSRV = 36,

        PBF_SENDCALLS = 37,

        PBF_MSGINDICATOR = 38,

        PBF_REPDIAL = 39,

        PBF_SETREPDIAL = 40,

        PBF_SYSTEMSPEED = 41,

        PBF_STATIONSPEED = 42,

        PBF_CAMPON = 43,

        PBF_SAVEREPEAT = 44,

        PBF_QUEUECALL = 45,

        PBF_NONE = 46,

        PBF_SEND = 47,
    }

    /// <summary>
    /// Keypad tones take 0 to 15 with the digits first, so PT_KEYPADZERO + n is digit n for n from
    /// 0 to 9; for example n = 7 gives PT_KEYPADSEVEN.
    /// </summary>
    public enum PHONE_TONE
    {

        PT_KEYPADZERO = 0,

        PT_KEYPADONE = 1,

        PT_KEYPADTWO = 2,

        PT_KEYPADTHREE = 3,

        PT_KEYPADFOUR = 4,

        PT_KEYPADFIVE = 5,

        PT_KEYPADSIX = 6,

        PT_KEYPADSEVEN = 7,

        PT_KEYPADEIGHT = 8,

        PT_KEYPADNINE = 9,

        PT_KEYPADSTAR = 10,

        PT_KEYPADPOUND = 11,

        PT_KEYPADA = 12,

        PT_KEYPADB = 13,

        PT_KEYPADC = 14,

        PT_KEYPADD = 15,

        /// <summary>
        /// Dial-state and call-progress tones start at 16, right after the last keypad value
        /// PT_KEYPADD.
        /// </summary>
        PT_NORMALDIALTONE = 16,

        PT_EXTERNALDIALTONE = 17,

        PT_BUSY = 18,

        PT_RINGBACK = 19,

        PT_ERRORTONE = 20,

        PT_SILENCE = 21,
    }

    /// <summary>
    /// The two privilege levels, owner and monitor.
    /// </summary>
    public enum PHONE_PRIVILEGE
    {

        PP_OWNER = 0,

        PP_MONITOR = 1,
    }

    /// <summary>
    /// Buffer capability selector with a single member.
    /// </summary>
    public enum PHONECAPS_BUFFER
    {

        PCB_DEVSPECIFICBUFFER = 0,
    }

    /// <summary>
    /// Selectors for integer phone capabilities numbered 0 to 8; the selector's value, not its
    /// meaning, is what crosses the boundary.
    /// </summary>
    public enum PHONECAPS_LONG
    {

        PCL_HOOKSWITCHES = 0,

        PCL_HANDSETHOOKSWITCHMODES = 1,

        PCL_HEADSETHOOKSWITCHMODES = 2,

        PCL_SPEAKERPHONEHOOKSWITCHMODES = 3,

        PCL_DISPLAYNUMROWS = 4,

        PCL_DISPLAYNUMCOLUMNS = 5,

        PCL_NUMRINGMODES = 6,

        PCL_NUMBUTTONLAMPS = 7,

        PCL_GENERICPHONE = 8,
    }

    /// <summary>
    /// Selectors for string phone capabilities numbered 0 to 2.
    /// </summary>
    public enum PHONECAPS_STRING
    {

        PCS_PHONENAME = 0,

        PCS_PHONEINFO = 1,

        PCS_PROVIDERINFO = 2,
    }

    /// <summary>
    /// Each value is a single bit from 1 to 128, so a mask can be tested with the &amp; operator;
    /// for example a mask of 6 holds LM_OFF (2) and LM_STEADY (4). The enum has no Flags attribute,
    /// so ToString on 6 prints the number 6.
    /// </summary>
    public enum PHONE_LAMP_MODE
    {

        LM_DUMMY = 1,

        LM_OFF = 2,

        LM_STEADY = 4,

        LM_WINK = 8,

        LM_FLASH = 16,

        LM_FLUTTER = 32,

        LM_BROKENFLUTTER = 64,

        LM_UNKNOWN = 128,
    }

    /// <summary>
    /// Numbered sequentially from 0, unlike the single-bit lamp modes, so these values cannot be
    /// combined as a mask.
    /// </summary>
    public enum PHONE_BUTTON_MODE
    {

        PBM_DUMMY = 0,

        PBM_CALL = 1,

        PBM_FEATURE = 2,

        PBM_KEYPAD = 3,

        PBM_LOCAL = 4,

        PBM_DISPLAY = 5,
    }

    /// <summary>
    /// Single-bit values 1, 2, 4 and 8, testable with the &amp; operator like the lamp modes.
    /// </summary>
    public enum PHONE_BUTTON_STATE
    {

        PBS_UP = 1,

        PBS_DOWN = 2,

        PBS_UNKNOWN = 4,

        PBS_UNAVAIL = 8,
    }

    /// <summary>
    /// Single-bit hook-switch states; for example 10 is 8 plus 2, PHSS_OFFHOOK together with
    /// PHSS_OFFHOOK_MIC_ONLY.
    /// </summary>
    public enum PHONE_HOOK_SWITCH_STATE
    {

        PHSS_ONHOOK = 1,

        PHSS_OFFHOOK_MIC_ONLY = 2,

        PHSS_OFFHOOK_SPEAKER_ONLY = 4,

        PHSS_OFFHOOK = 8,
    }

    /// <summary>
    /// Single-bit device values; for example 5 is PHSD_HANDSET (1) plus PHSD_HEADSET (4).
    /// </summary>
    public enum PHONE_HOOK_SWITCH_DEVICE
    {

        PHSD_HANDSET = 1,

        PHSD_SPEAKERPHONE = 2,

        PHSD_HEADSET = 4,
    }

    /// <summary>
    /// Event interface (FDispatchable plus FOleAutomation) giving the terminal, the call and an
    /// error for a text-to-speech terminal.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("D964788F-95A5-461D-AB0C-B9900A6C2713")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4352)))]
    public interface ITTTSTerminalEvent
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITTerminal Terminal
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        ITCallInfo Call
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Marshalled as UnmanagedType.Error, so the int is an HRESULT: 0 means success and a
        /// negative value means failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int Error
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)]
            get;
        }
    }

    /// <summary>
    /// Same shape and DispIds as ITTTSTerminalEvent, but for a tone terminal; Error again holds an
    /// HRESULT.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E6F56009-611F-4945-BBD2-2D0CE5612056")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4352)))]
    public interface ITToneTerminalEvent
    {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        ITTerminal Terminal
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        ITCallInfo Call
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int Error
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)]
            get;
        }
    }

    /// <summary>
    /// Starts at 1, not 0. QE_LASTITEM shares 4 with QE_GENERICERROR and serves as an upper bound
    /// for range checks.
    /// </summary>
    public enum QOS_EVENT
    {

        QE_NOQOS = 1,

        QE_ADMISSIONFAILURE = 2,

        QE_POLICYFAILURE = 3,

        QE_GENERICERROR = 4,

        QE_LASTITEM = 4,
    }

    /// <summary>
    /// Service levels numbered 1 to 3, also starting at 1.
    /// </summary>
    public enum QOS_SERVICE_LEVEL
    {

        QSL_NEEDED = 1,

        QSL_IF_AVAILABLE = 2,

        QSL_BEST_EFFORT = 3,
    }
}
#pragma warning restore 1591
