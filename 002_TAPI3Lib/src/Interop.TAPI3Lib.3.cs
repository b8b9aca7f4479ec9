/*
 * Declares managed views of Windows TAPI 3 COM interfaces so .NET code can drive telephony
 * objects. The top-level ITTAPI/ITTAPI2 object hands out addresses, call hubs and phones. The
 * stream-control interfaces create and remove streams and substreams and attach terminals to them.
 * Two notification interfaces and their matching delegates carry events back as a TAPI_EVENT code
 * plus an IDispatch payload. No member has a managed body: the runtime routes each call to the
 * native object and turns its HRESULT into a return value or an exception. Most interfaces are
 * dual, so the order of members here fixes their vtable slots, while DispIds serve late-bound
 * callers.
 */
namespace TAPI3Lib {
    
    
    /// <summary>
    /// A read-only view of a request event. It has no InterfaceTypeAttribute, so the runtime treats
    /// it as dual, and early-bound calls use vtable slots taken from the order of the getters here.
    /// Moving a property would send calls to a different native method. The Guid is the IID the
    /// runtime queries the COM object for, so a cast to this interface throws InvalidCastException
    /// when the object does not support it.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("AC48FFDE-F8C4-11D1-A030-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITRequestEvent {
        
        /// <summary>
        /// DispIds here run 1, 2, 3, 5, 6, 7. Late-bound lookup goes by the number itself, so the
        /// gap does not matter to dispatch callers, and early-bound callers ignore DispIds
        /// entirely.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int RegistrationInstance {
            // InternalCall with no body is how a ComImport member leaves the call to the runtime.
            // PreserveSig is not set, so a failing HRESULT from the native getter surfaces as an
            // exception rather than a return value.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// A plain Int32 copied out as is; the managed side places no range on it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int RequestMode {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// This is the third slot after the two int getters, whatever its DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        string DestAddress {
            // BStr marshaling copies the native BSTR into a new managed string and releases the
            // native buffer, so the caller has nothing to free.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// DispId 5 follows DispId 3 directly in slot order; the two numbering schemes are
        /// independent.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        string AppName {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Marshaled the same way as DestAddress: a BSTR copied into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        string CalledParty {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// This is the last slot of the interface; a new member added above it would shift this
        /// getter's slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        string Comment {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
    }
    
    /// <summary>
    /// Read/write audio format values, one int per field of a wave format description. Each getter
    /// and setter pair shares one DispId, and IDispatch tells them apart by the property-get or
    /// property-put invoke flag. Early-bound calls use two separate vtable slots per property,
    /// getter first, in declaration order. Nothing here derives one value from another, so code
    /// that changes Channels or BitsPerSample must set BlockAlign and AvgBytesPerSec itself.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("B87658BD-3C59-4F64-BE74-AEDE3E86A81E")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface ITScriptableAudioFormat {
        
        /// <summary>
        /// This is the number of interleaved channels, for example 1 for mono and 2 for stereo.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int Channels {
            // The getter occupies the first slot of this pair; swapping it with the setter below
            // would swap the native calls.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            get;
            // [param: In] marks the value as flowing only to the native object; an int is copied
            // by value either way.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// This is samples per second per channel, for example 8000 or 44100.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int SamplesPerSec {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// For PCM the usual relation is AvgBytesPerSec = SamplesPerSec × BlockAlign. For example,
        /// 8000 samples per second with BlockAlign 2 gives 16000.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int AvgBytesPerSec {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            get;
            // The setter stores exactly the int passed; it does not recompute it from the other
            // fields.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// For PCM, BlockAlign = Channels × BitsPerSample / 8. For example, one 16-bit channel
        /// gives 2, and stereo 16-bit gives 4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int BlockAlign {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// This is bits per sample of one channel, for example 8 or 16. It feeds the BlockAlign
        /// arithmetic above but is stored independently.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        int BitsPerSample {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The format tag is held as a plain int rather than an enum, so the managed side passes
        /// any code value through unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int FormatTag {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// A dual interface with one read-only value. A terminal object offers it only if it answers
    /// QueryInterface for this Guid, so test with 'as' before reading WaveId.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("A86B7871-D14C-48E6-922E-A8D15F984800")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface ITStaticAudioTerminal {
        
        /// <summary>
        /// Read-only: no setter is declared, so this interface has a single slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int WaveId {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            get;
        }
    }
    
    /// <summary>
    /// A media stream that can be started, paused and stopped, and that holds a set of selected
    /// terminals. SelectTerminal and UnselectTerminal change that set. Terminals and
    /// EnumerateTerminals read it in two forms: a VARIANT-wrapped collection for scripting and an
    /// enumerator interface. The order of the attributes has no effect, but the order of the
    /// members does, since the dual vtable follows it.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("EE3BD605-3868-11D2-A045-00C04FB6809F")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ITStream {
        
        /// <summary>
        /// This is a plain int, so the managed side does not check its bits.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int MediaType {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            get;
        }
        
        /// <summary>
        /// Typed as the TERMINAL_DIRECTION enum, which crosses the boundary as its underlying
        /// integer value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TERMINAL_DIRECTION Direction {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
        }
        
        /// <summary>
        /// This is a string copied out of a native BSTR, like the other string getters in this
        /// file.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        string Name {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// It takes no arguments and returns void, so the caller sees only success or an exception
        /// built from a failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartStream();
        
        /// <summary>
        /// This shares StartStream's shape, and its slot sits between StartStream and StopStream.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PauseStream();
        
        /// <summary>
        /// This is the last of the three state methods; the native object decides what stopping an
        /// unstarted stream does.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StopStream();
        
        /// <summary>
        /// UnmanagedType.Interface passes a COM interface pointer typed as ITTerminal, so the
        /// argument reaches the native stream as that interface rather than as IUnknown or
        /// IDispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectTerminal(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITTerminal pTerminal);
        
        /// <summary>
        /// It takes the same kind of pointer as SelectTerminal. The native side decides what
        /// happens if the terminal was never selected, and any failure comes back as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UnselectTerminal(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITTerminal pTerminal);
        
        /// <summary>
        /// FHidden hides it from type-library browsers, but it remains callable. The enumerator
        /// comes back through an out parameter rather than a return value; natively both shapes are
        /// the same pointer-to-pointer argument, so this changes only how C# callers receive it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnumerateTerminals(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumTerminal ppEnumTerminal);
        
        /// <summary>
        /// UnmanagedType.Struct on an object return means a VARIANT. The runtime converts whatever
        /// the native getter puts in it, such as an object reference or an array, into a managed
        /// object, so callers must check its type before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        object Terminals {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
    }
    
    /// <summary>
    /// Creates and removes streams and lists the current ones. CreateStream takes a media type and
    /// a direction and returns an ITStream, which is the kind of value RemoveStream takes. Streams
    /// and EnumerateStreams give the list as a VARIANT collection or as an enumerator. DispIds here
    /// start at 262145 and rise by one, and dispatch callers must use these exact values.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("EE3BD604-3868-11D2-A045-00C04FB6809F")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ITStreamControl {
        
        /// <summary>
        /// lMediaType is a plain Int32 that the managed side does not check, and td crosses as its
        /// enum's integer value. The new stream is the method's return value, since PreserveSig is
        /// not set.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(262145)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITStream CreateStream(
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lMediaType, 
                    [System.Runtime.InteropServices.In()]
                    TERMINAL_DIRECTION td);
        
        /// <summary>
        /// This hands back a stream pointer as an ITStream interface; a failing HRESULT, for
        /// example for a stream this control does not know, becomes an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(262146)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveStream(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITStream pStream);
        
        /// <summary>
        /// Hidden like the other Enumerate methods; it is the early-bound form of the Streams
        /// property below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(262147)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnumerateStreams(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumStream ppEnumStream);
        
        /// <summary>
        /// This is the VARIANT-returning counterpart of EnumerateStreams, and it shares its DispId
        /// between the property and its getter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(262148)]
        object Streams {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(262148)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
    }
    
    /// <summary>
    /// Like ITStream but one level down: start, pause and stop apply to the substream, it has its
    /// own terminal set, and Stream leads back to an ITStream. Its members mirror many of
    /// ITStream's, but the DispIds and slot positions are its own, so an ITStream reference cannot
    /// stand in for it.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("EE3BD608-3868-11D2-A045-00C04FB6809F")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ITSubStream {
        
        /// <summary>
        /// As with the stream methods, the result is success or an exception; there is no return
        /// value to check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartSubStream();
        
        /// <summary>
        /// This pauses the substream only; the ITStream reached through Stream is a separate object
        /// with its own methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PauseSubStream();
        
        /// <summary>
        /// This is the last of the three state methods, and it is fourth-from-last in the slot
        /// order that follows.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StopSubStream();
        
        /// <summary>
        /// This uses the same marshaling as ITStream.SelectTerminal, but it is reached through this
        /// interface's slot and DispId 4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectTerminal(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITTerminal pTerminal);
        
        /// <summary>
        /// This undoes a selection made through this substream; the pointer is marshaled as
        /// ITTerminal.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UnselectTerminal(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITTerminal pTerminal);
        
        /// <summary>
        /// Hidden, and it returns through an out parameter like its ITStream counterpart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnumerateTerminals(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumTerminal ppEnumTerminal);
        
        /// <summary>
        /// This is a VARIANT collection of the selected terminals, paired with EnumerateTerminals.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        object Terminals {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Returns an ITStream interface pointer wrapped by the runtime; repeated reads may yield
        /// the same wrapper if the native object returns the same pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        ITStream Stream {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }
    
    /// <summary>
    /// CreateSubStream takes no arguments and returns an ITSubStream, the type RemoveSubStream
    /// takes. SubStreams and EnumerateSubStreams read the current set in VARIANT or enumerator
    /// form. All four members are dual slots in the order shown.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("EE3BD607-3868-11D2-A045-00C04FB6809F")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ITSubStreamControl {
        
        /// <summary>
        /// The created substream is the method's return value; a failing HRESULT becomes an
        /// exception instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITSubStream CreateSubStream();
        
        /// <summary>
        /// The parameter is marshaled as an ITSubStream interface pointer and flows only inward.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveSubStream(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITSubStream pSubStream);
        
        /// <summary>
        /// This is the hidden enumerator form of SubStreams; its out parameter maps to the same
        /// native pointer-to-pointer argument as a return value would.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnumerateSubStreams(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumSubStream ppEnumSubStream);
        
        /// <summary>
        /// Returns a VARIANT that the runtime converts to a managed object, so callers check its
        /// type before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        object SubStreams {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
    }
    
    /// <summary>
    /// The entry point for the telephony object. In TAPI 3, Initialize must succeed before the
    /// other members are used, and Shutdown ends that use. Initialize and Shutdown are declared
    /// first even though their DispIds, 65549 and 65550, are the highest here, because early-bound
    /// slots follow declaration order and not DispId.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("B1EFC382-9355-11D0-835C-00AA003CCABD")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface ITTAPI {
        
        /// <summary>
        /// It is declared first although its DispId is the second-highest here. Early-bound calls
        /// use its position and dispatch calls use 65549, so both must stay as they are.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65549)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Initialize();
        
        /// <summary>
        /// This takes the second vtable slot; the position and the DispId 65550 are independent.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Shutdown();
        
        /// <summary>
        /// Returns the enumerator as the method's result: without PreserveSig, the runtime takes
        /// the native trailing out argument as the return value and throws on a failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65538)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumAddress EnumerateAddresses();
        
        /// <summary>
        /// Both Boolean arguments marshal by default as VARIANT_BOOL in COM interop, so true
        /// reaches the native side as -1 and false as 0. lMediaTypes is a single Int32 whose bits
        /// are not checked here. The int result is the native method's return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65539)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int RegisterCallNotifications(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITAddress pAddress, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fMonitor, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fOwner, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lMediaTypes, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lCallbackInstance);
        
        /// <summary>
        /// It takes an Int32, the same type RegisterCallNotifications returns; the managed side
        /// does not check where the value came from.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65540)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UnregisterNotifications(
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRegister);
        
        /// <summary>
        /// This is hidden like the other enumerators and returns the enumerator as its result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumCallHub EnumerateCallHubs();
        
        /// <summary>
        /// pAddresses is passed as a VARIANT, so a managed caller can pass an array or a collection
        /// object for the marshaler to wrap; the native side decides which shapes it accepts.
        /// bTracking is a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetCallHubTracking(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] 
                    object pAddresses, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean bTracking);
        
        /// <summary>
        /// IEnumUnknown yields bare IUnknown pointers, so callers must cast each item to the
        /// interface they expect, and the cast fails if the object does not support it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65544)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnumeratePrivateTAPIObjects(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumUnknown ppEnumUnknown);
        
        /// <summary>
        /// The same method takes both true and false for fEnable as a VARIANT_BOOL, and the two
        /// Int32 values pass through unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65546)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RegisterRequestRecipient(
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRegistrationInstance, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRequestMode, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fEnable);
        
        /// <summary>
        /// pAppFilename is copied into a fresh BSTR for the call and freed afterward, so under
        /// COM's in-parameter rule the native side must copy it if it keeps the value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65547)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetAssistedTelephonyPriority(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
                    string pAppFilename, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fPriority);
        
        /// <summary>
        /// This has the same string marshaling as SetAssistedTelephonyPriority, plus an unchecked
        /// Int32 media type between the string and the flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65548)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetApplicationPriority(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
                    string pAppFilename, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lMediaType, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fPriority);
    }
    
    /// <summary>
    /// Extends ITTAPI, but COM interop does not build a derived interface's vtable from its .NET
    /// base: the slots come only from the members declared here, in this order. Every ITTAPI member
    /// is therefore repeated with 'new' and the same DispId. The added properties sit between them:
    /// Addresses after Shutdown, CallHubs after UnregisterNotifications and PrivateTAPIObjects
    /// after EnumeratePrivateTAPIObjects. EventFilter, Phones, EnumeratePhones and
    /// CreateEmptyCollectionObject come last. Calls made through an ITTAPI-typed reference use
    /// ITTAPI's own declaration instead.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("54FBDC8C-D90F-4DAD-9695-B373097F094B")]
    public interface ITTAPI2 : ITTAPI {
        
        /// <summary>
        /// 'new' hides the ITTAPI member, so C# code holding an ITTAPI2 binds to this slot.
        /// Deleting this redeclaration would shift every later slot up by one and misroute calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65549)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void Initialize();
        
        /// <summary>
        /// This is repeated for the same reason as Initialize; its slot stays second.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void Shutdown();
        
        /// <summary>
        /// It takes the slot right after Shutdown, so it must stay between Shutdown and
        /// EnumerateAddresses. It returns a VARIANT-wrapped collection, the scripting counterpart
        /// of EnumerateAddresses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65537)]
        object Addresses {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65537)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// This has the same DispId as in ITTAPI, but its slot here is one later, because Addresses
        /// sits before it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65538)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new IEnumAddress EnumerateAddresses();
        
        /// <summary>
        /// This is redeclared with identical marshaling, including VARIANT_BOOL for both flags and
        /// an int return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65539)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new int RegisterCallNotifications(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    ITAddress pAddress, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fMonitor, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fOwner, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lMediaTypes, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lCallbackInstance);
        
        /// <summary>
        /// This is repeated so that CallHubs, which follows, lands in the next slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65540)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void UnregisterNotifications(
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRegister);
        
        /// <summary>
        /// This VARIANT collection sits between UnregisterNotifications and EnumerateCallHubs,
        /// matching its DispId 65541.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65541)]
        object CallHubs {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65541)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Hidden, and redeclared with 'new'; it is the enumerator form of CallHubs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65542)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        new IEnumCallHub EnumerateCallHubs();
        
        /// <summary>
        /// As in ITTAPI, pAddresses is carried as a VARIANT and bTracking as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65543)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void SetCallHubTracking(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] 
                    object pAddresses, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean bTracking);
        
        /// <summary>
        /// It returns bare IUnknown items through the out parameter, as in ITTAPI.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65544)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void EnumeratePrivateTAPIObjects(
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
                    out IEnumUnknown ppEnumUnknown);
        
        /// <summary>
        /// This is the VARIANT form of EnumeratePrivateTAPIObjects, placed right after it in slot
        /// order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65545)]
        object PrivateTAPIObjects {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65545)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// It is redeclared unchanged so that the three priority and registration methods keep
        /// their relative slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65546)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void RegisterRequestRecipient(
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRegistrationInstance, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lRequestMode, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fEnable);
        
        /// <summary>
        /// The string is copied into a BSTR for the duration of the call, and the flag is a
        /// VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65547)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void SetAssistedTelephonyPriority(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
                    string pAppFilename, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fPriority);
        
        /// <summary>
        /// This is the last of the redeclared ITTAPI members; the members added by ITTAPI2 follow
        /// it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65548)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void SetApplicationPriority(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
                    string pAppFilename, 
                    [System.Runtime.InteropServices.In()]
                    System.Int32 lMediaType, 
                    [System.Runtime.InteropServices.In()]
                    System.Boolean fPriority);
        
        /// <summary>
        /// An int that is read and written whole. The native object interprets it as a bit pattern,
        /// and the managed side does no checking.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65551)]
        int EventFilter {
            // The getter and setter share DispId 65551; dispatch callers tell them apart by the
            // invoke flag.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65551)]
            get;
            // Writes the int as given; a caller that wants to add one bit must read the current
            // value, OR the bit in, and write it back.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65551)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// This is a VARIANT-wrapped collection and the scripting counterpart of EnumeratePhones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65552)]
        object Phones {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(65552)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Hidden, and it returns the phone enumerator as its result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65553)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumPhone EnumeratePhones();
        
        /// <summary>
        /// It takes no arguments and returns an ITCollection2 interface pointer, which the runtime
        /// wraps in a managed object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65554)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ITCollection2 CreateEmptyCollectionObject();
    }
    
    /// <summary>
    /// It has no InterfaceTypeAttribute, so the runtime treats it as dual. It declares one hidden
    /// enumerator method, so on the vtable side it adds a single slot after the IDispatch methods.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5AFC3154-4BCC-11D1-BF80-00805FC147D3")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface ITTAPICallCenter {
        
        /// <summary>
        /// The DispId is 131073, and the result is the method's return value, with exceptions for
        /// failing HRESULTs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(131073)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IEnumAgentHandler EnumerateAgentHandlers();
    }
    
    /// <summary>
    /// An IDispatch-only event interface. Calls on it arrive through IDispatch.Invoke with DispId
    /// 1, so the DispId, not the declaration order, is what must match. pEvent is an IDispatch
    /// pointer handed over as object, and TapiEvent is the only typed value that says which event
    /// interface to query pEvent for.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("9F34325B-7E62-11D2-9457-00C04F8EC888")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ITTAPIDispatchEventNotification {
        
        /// <summary>
        /// TapiEvent crosses as its enum's integer value. pEvent is marshaled as IDispatch, so a
        /// managed caller that passes an object lacking IDispatch would fail at the marshaler.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Event(
                    [System.Runtime.InteropServices.In()]
                    TAPI_EVENT TapiEvent, 
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] 
                    object pEvent);
    }
    
    /// <summary>
    /// A delegate with the same parameters and marshaling as ITTAPIDispatchEventNotification.Event,
    /// so a method of this type matches that signature. ComVisibleAttribute(false) keeps it from
    /// being exposed to COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITTAPIDispatchEventNotification_EventEventHandler([System.Runtime.InteropServices.In()] TAPI_EVENT TapiEvent, 
                        [System.Runtime.InteropServices.In()]
                        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] 
                        object pEvent);
    
    /// <summary>
    /// It has the same Event signature as the dispatch version but is IUnknown-based: it has no
    /// DispIds and no IDispatch, so the native side calls its single vtable slot directly.
    /// FOleAutomation lets the standard type-library marshaler proxy it across apartments.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.GuidAttribute("EDDB9426-3B91-11D1-8F30-00C04FB6809F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    public interface ITTAPIEventNotification {
        
        /// <summary>
        /// It has no DispId because nothing reaches this member by dispatch; the pEvent argument
        /// still arrives as an IDispatch pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Event(
                    [System.Runtime.InteropServices.In()]
                    TAPI_EVENT TapiEvent, 
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] 
                    object pEvent);
    }
    
    /// <summary>
    /// This mirrors the IUnknown-based Event method's parameters and marshaling. Like the other
    /// delegate, it is hidden from COM by ComVisibleAttribute(false).
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITTAPIEventNotification_EventEventHandler([System.Runtime.InteropServices.In()] TAPI_EVENT TapiEvent, 
                        [System.Runtime.InteropServices.In()]
                        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] 
                        object pEvent);
}
