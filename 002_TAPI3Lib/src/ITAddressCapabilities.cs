/*
 * Declares a COM interface that reports what a telephony address supports. It gives numeric values
 * keyed by ADDRESS_CAPABILITY, strings keyed by ADDRESS_CAPABILITY_STRING, and three string lists.
 * Each list is reachable two ways: a property that returns a VARIANT as object, and a matching
 * Enumerate method that returns IEnumBstr.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("8DF232F5-821B-11D1-BB5C-00C04FB6809F")]
[TypeLibType(4160)]
[ComImport]
public interface ITAddressCapabilities
{
    
    
    /// <summary>
    /// A read-only indexer that IDispatch callers see as AddressCapability; each key yields one
    /// int.
    /// </summary>
    [DispId(0x20001)]
    [IndexerName("AddressCapability")]
    int this[[In()] ADDRESS_CAPABILITY AddressCap] { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x20001)]
        get; }
    
    
    /// <summary>
    /// SpecialName marks this as the getter of an indexed string property; it is declared as a
    /// plain method because C# has no named indexed properties, so call it directly.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x20002)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [SpecialName()]
    string get_AddressCapabilityString([In()] ADDRESS_CAPABILITY_STRING AddressCapString);
    
    
    [DispId(0x20003)]
    object CallTreatments { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x20003)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x20004)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumBstr EnumerateCallTreatments();
    
    
    [DispId(0x20005)]
    object CompletionMessages { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x20005)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x20006)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumBstr EnumerateCompletionMessages();
    
    
    [DispId(0x20007)]
    object DeviceClasses { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x20007)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x20008)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumBstr EnumerateDeviceClasses();
}
}
