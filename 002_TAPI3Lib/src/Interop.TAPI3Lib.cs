namespace TAPI3Lib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    ///IEnumCallingCard Interface
    ///Guid: 0C4D8F02-8DDB-11D1-A09E-00805FC147D3
    /// </summary>
    [ComImport()]
    [Guid("0C4D8F02-8DDB-11D1-A09E-00805FC147D3")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumCallingCard {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITCallingCard ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumCallingCard Clone();
    }
    
    /// <summary>
    ///IEnumLocation Interface
    ///Guid: 0C4D8F01-8DDB-11D1-A09E-00805FC147D3
    /// </summary>
    [ComImport()]
    [Guid("0C4D8F01-8DDB-11D1-A09E-00805FC147D3")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumLocation {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITLocationInfo ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumLocation Clone();
    }
    
    /// <summary>
    ///IEnumPhone Interface
    ///Guid: F15B7669-4780-4595-8C89-FB369C8CF7AA
    /// </summary>
    [ComImport()]
    [Guid("F15B7669-4780-4595-8C89-FB369C8CF7AA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumPhone {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITPhone ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumPhone Clone();
    }
    
    /// <summary>
    ///IEnumPluggableSuperclassInfo Interface
    ///Guid: E9586A80-89E6-4CFF-931D-478D5751F4C0
    /// </summary>
    [ComImport()]
    [Guid("E9586A80-89E6-4CFF-931D-478D5751F4C0")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumPluggableSuperclassInfo {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITPluggableTerminalSuperclassInfo ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumPluggableSuperclassInfo Clone();
    }
    
    /// <summary>
    ///IEnumPluggableTerminalClassInfo Interface
    ///Guid: 4567450C-DBEE-4E3F-AAF5-37BF9EBF5E29
    /// </summary>
    [ComImport()]
    [Guid("4567450C-DBEE-4E3F-AAF5-37BF9EBF5E29")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumPluggableTerminalClassInfo {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITPluggableTerminalClassInfo ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumPluggableTerminalClassInfo Clone();
    }
    
    /// <summary>
    ///IEnumQueue Interface
    ///Guid: 5AFC3158-4BCC-11D1-BF80-00805FC147D3
    /// </summary>
    [ComImport()]
    [Guid("5AFC3158-4BCC-11D1-BF80-00805FC147D3")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumQueue {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITQueue ppElements, [Out] out uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumQueue Clone();
    }
    
    /// <summary>
    ///IEnumStream Interface
    ///Guid: EE3BD606-3868-11D2-A045-00C04FB6809F
    /// </summary>
    [ComImport()]
    [Guid("EE3BD606-3868-11D2-A045-00C04FB6809F")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumStream {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITStream ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumStream Clone();
    }
    
    /// <summary>
    ///IEnumSubStream Interface
    ///Guid: EE3BD609-3868-11D2-A045-00C04FB6809F
    /// </summary>
    [ComImport()]
    [Guid("EE3BD609-3868-11D2-A045-00C04FB6809F")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumSubStream {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITSubStream ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumSubStream Clone();
    }
    
    /// <summary>
    ///IEnumTerminal Interface
    ///Guid: AE269CF4-935E-11D0-835C-00AA003CCABD
    /// </summary>
    [ComImport()]
    [Guid("AE269CF4-935E-11D0-835C-00AA003CCABD")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumTerminal {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITTerminal ppElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumTerminal Clone();
    }
    
    /// <summary>
    ///IEnumTerminalClass Interface
    ///Guid: AE269CF5-935E-11D0-835C-00AA003CCABD
    /// </summary>
    [ComImport()]
    [Guid("AE269CF5-935E-11D0-835C-00AA003CCABD")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IEnumTerminalClass {
        
        /// <summary>
        ///Next Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Next([In] uint celt, out Guid pElements, [In] [Out] ref uint pceltFetched) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumTerminalClass Clone();
    }
    
    /// <summary>
    ///IEnumUnknown Interface
    ///Guid: 00000100-0000-0000-C000-000000000046
    /// </summary>
    [ComImport()]
    [Guid("00000100-0000-0000-C000-000000000046")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IEnumUnknown {
        
        /// <summary>
        ///RemoteNext Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteNext([In] uint celt, [MarshalAs(UnmanagedType.IUnknown)] out object rgelt, [Out] out uint pceltFetched) ;
        
        /// <summary>
        ///Skip Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Skip([In] uint celt) ;
        
        /// <summary>
        ///Reset Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset() ;
        
        /// <summary>
        ///Clone Method
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clone([MarshalAs(UnmanagedType.Interface)] out IEnumUnknown ppEnum) ;
    }
    
    /// <summary>
    ///ITACDGroup Interface
    ///Guid: 5AFC3148-4BCC-11D1-BF80-00805FC147D3
    /// </summary>
    [ComImport()]
    [Guid("5AFC3148-4BCC-11D1-BF80-00805FC147D3")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ITACDGroup {
        
        /// <summary>
        ///Name Property
        ///
        ///DISPID: 1
        /// </summary>
        [DispId(1)]
        string Name { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        
        /// <summary>
        ///EnumerateQueues Method
        ///
        ///DISPID: 2
        /// </summary>
        [DispId(2)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumQueue EnumerateQueues();
        
        /// <summary>
        ///Queues Property
        ///
        ///DISPID: 3
        /// </summary>
        [DispId(3)]
        object Queues { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] [return: MarshalAs(UnmanagedType.Struct)] get; }
    }
    
    /// <summary>
    ///ITACDGroupEvent Interface
    ///Guid: 297F3032-BD11-11D1-A0A7-00805FC147D3
    /// </summary>
    [ComImport()]
    [Guid("297F3032-BD11-11D1-A0A7-00805FC147D3")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ITACDGroupEvent {
        
        /// <summary>
        ///Group Property
        ///
        ///DISPID: 1
        /// </summary>
        [DispId(1)]
        ITACDGroup Group { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        ///Event Property
        ///
        ///DISPID: 2
        /// </summary>
        [DispId(2)]
        ACDGROUP_EVENT Event { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; }
    }
    
    /// <summary>
    ///ITASRTerminalEvent Interface
    ///Guid: EE016A02-4FA9-467C-933F-5A15B12377D7
    /// </summary>
    [ComImport()]
    [Guid("EE016A02-4FA9-467C-933F-5A15B12377D7")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDispatchable)]
    public interface ITASRTerminalEvent {
        
        /// <summary>
        ///Terminal Property
        /// </summary>
        [DispId(1)]
        ITTerminal Terminal { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        ///Call Property
        /// </summary>
        [DispId(2)]
        ITCallInfo Call { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        ///Error Property
        /// </summary>
        [DispId(3)]
        int Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Error)] get; }
    }
    
    /// <summary>
    ///ITAddress Interface
    ///Guid: B1EFC386-9355-11D0-835C-00AA003CCABD
    /// </summary>
    [ComImport()]
    [Guid("B1EFC386-9355-11D0-835C-00AA003CCABD")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ITAddress {
        
        /// <summary>
        ///State Property
        ///
        ///DISPID: 65537
        /// </summary>
        [DispId(65537)]
        ADDRESS_STATE State { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65537)] get; }
        
        /// <summary>
        ///AddressName Property
        ///
        ///DISPID: 65538
        /// </summary>
        [DispId(65538)]
        string AddressName { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65538)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        
        /// <summary>
        ///ServiceProviderName Property
        ///
        ///DISPID: 65539
        /// </summary>
        [DispId(65539)]
        string ServiceProviderName { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65539)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        
        /// <summary>
        ///TAPIObject Property
        ///
        ///DISPID: 65540
        /// </summary>
        [DispId(65540)]
        TAPI TAPIObject { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65540)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        ///CreateCall Method
        ///
        ///DISPID: 65541
        /// </summary>
        [DispId(65541)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ITBasicCallControl CreateCall([In] [MarshalAs(UnmanagedType.BStr)] string pDestAddress, [In] int lAddressType, [In] int lMediaTypes);
        
        /// <summary>
        ///Calls Property
        ///
        ///DISPID: 65542
        /// </summary>
        [DispId(65542)]
        object Calls { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65542)] [return: MarshalAs(UnmanagedType.Struct)] get; }
        
        /// <summary>
        ///EnumerateCalls Method
        ///
        ///DISPID: 65543
        /// </summary>
        [DispId(65543)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEnumCall EnumerateCalls();
        
        /// <summary>
        ///DialableAddress Property
        ///
        ///DISPID: 65544
        /// </summary>
        [DispId(65544)]
        string DialableAddress { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65544)] [return: MarshalAs(UnmanagedType.BStr)] get; }

        /// <summary>
        ///CreateForwardInfoObject Method
        ///
        ///DISPID: 65546
        /// </summary>
        [DispId(65546)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ITForwardInformation CreateForwardInfoObject();

        /// <summary>
        ///Forward Method
        ///
        ///DISPID: 65547
        /// </summary>
        [DispId(65547)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Forward([In] [MarshalAs(UnmanagedType.Interface)] ITForwardInformation pForwardInfo, [In] [MarshalAs(UnmanagedType.Interface)] ITBasicCallControl pCall);
        
        /// <summary>
        ///CurrentForwardInfo Property
        ///
        ///DISPID: 65548
        /// </summary>
        [DispId(65548)]
        ITForwardInformation CurrentForwardInfo { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65548)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        ///MessageWaiting Property
        ///
        ///DISPID: 65550
        /// </summary>
        [DispId(65550)]
        bool MessageWaiting { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65550)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65550)] [param: In] set; }
        
        /// <summary>
        ///DoNotDisturb Property
        ///
        ///DISPID: 65551
        /// </summary>
        [DispId(65551)]
        bool DoNotDisturb { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65551)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(65551)] [param: In] set; }
    }
}
