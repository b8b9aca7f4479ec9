/*
 * Declares a COM interface for a telephony address that extends ITAddress. Managed code calls an
 * existing COM object through it, and there are no managed method bodies. Calls go through vtable
 * slots set by member order, and DispIds let late-bound IDispatch callers reach the same members.
 * Strings cross as BSTRs and lists cross as VARIANTs. A failing HRESULT comes back as an
 * exception. Forwarding takes two steps: CreateForwardInfoObject supplies the ITForwardInformation
 * that Forward consumes, and CurrentForwardInfo returns an object of that same type.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
/// <summary>
/// Member order here fixes the vtable layout the COM object expects, so inserting, removing or
/// reordering members shifts every later slot and sends calls to the wrong native method.
/// </summary>
[Guid("B0AE5D9B-BE51-46C9-B0F7-DFA8A22A8BC4")]
[TypeLibType(4160)]
[ComImport]
public interface ITAddress2 : ITAddress
{
    
    
    /// <summary>
    /// Base members are declared again, some with new, because interop builds this interface's
    /// vtable only from its own declarations; they must stay ahead of the members that follow.
    /// </summary>
    [DispId(0x10001)]
    ADDRESS_STATE State { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0x10001)] get; }
    
    
    [DispId(0x10002)]
    string AddressName { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [DispId(0x10003)]
    string ServiceProviderName { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [DispId(0x10004)]
    new TAPI TAPIObject { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10005)]
    [return: MarshalAs(UnmanagedType.Interface)]
    new ITBasicCallControl CreateCall([In()] [MarshalAs(UnmanagedType.BStr)] string pDestAddress, [In()] int lAddressType, [In()] int lMediaTypes);
    
    
    /// <summary>
    /// The VARIANT arrives as a plain object that callers must cast or late-bind; EnumerateCalls
    /// offers a typed enumerator instead.
    /// </summary>
    [DispId(0x10006)]
    object Calls { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10006)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10007)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    new IEnumCall EnumerateCalls();
    
    
    [DispId(0x10008)]
    string DialableAddress { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x1000a)]
    [return: MarshalAs(UnmanagedType.Interface)]
    ITForwardInformation CreateForwardInfoObject();
    
    
    /// <summary>
    /// pForwardInfo can be the object CreateForwardInfoObject returns; both arguments cross as
    /// interface pointers.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x1000b)]
    void Forward([In()] [MarshalAs(UnmanagedType.Interface)] ITForwardInformation pForwardInfo, [In()] [MarshalAs(UnmanagedType.Interface)] ITBasicCallControl pCall);
    
    
    [DispId(0x1000c)]
    ITForwardInformation CurrentForwardInfo { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1000c)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [DispId(0x1000e)]
    bool MessageWaiting {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1000e)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1000e)]
        [param: In()]
        set;
    }
    
    
    [DispId(0x1000f)]
    bool DoNotDisturb {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1000f)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1000f)]
        [param: In()]
        set;
    }
    
    
    [DispId(0x10010)]
    object Phones { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10010)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10011)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumPhone EnumeratePhones();
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10012)]
    [return: MarshalAs(UnmanagedType.Interface)]
    ITPhone GetPhoneFromTerminal([In()] [MarshalAs(UnmanagedType.Interface)] ITTerminal pTerminal);
    
    
    [DispId(0x10014)]
    object PreferredPhones { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10014)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10015)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumPhone EnumeratePreferredPhones();
    
    
    /// <summary>
    /// A two-key indexer that late-bound callers see as EventFilter; it reads or writes one flag
    /// per event and sub-event pair, e.g. address[someEvent, 0] = true.
    /// </summary>
    [DispId(0x10013)]
    [IndexerName("EventFilter")]
    bool this[[In()] TAPI_EVENT TapiEvent, [In()] int lSubEvent] {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10013)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10013)]
        [param: In()]
        set;
    }
    
    
    /// <summary>
    /// pParams is passed as a reference to the first byte, so callers pass ref buffer[0] and the
    /// byte count; a 16-byte array gives dwSize 16, and dwSize must not exceed the array length.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10016)]
    [TypeLibFunc(((short)(64)))]
    void DeviceSpecific([In()] [MarshalAs(UnmanagedType.Interface)] ITCallInfo pCall, [In()] ref byte pParams, [In()] uint dwSize);
    
    
    /// <summary>
    /// Takes the same device-specific bytes wrapped in a VARIANT, for callers that cannot pass a
    /// raw pointer.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10017)]
    void DeviceSpecificVariant([In()] [MarshalAs(UnmanagedType.Interface)] ITCallInfo pCall, [In()] [MarshalAs(UnmanagedType.Struct)] object varDevSpecificByteArray);
    
    
    /// <summary>
    /// The int return is the converted out-value of the COM method.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x10018)]
    int NegotiateExtVersion([In()] int lLowVersion, [In()] int lHighVersion);
}
}
