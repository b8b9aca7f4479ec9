/*
 * Declares a COM event interface for a device-specific notification. It carries the address the
 * notification came from, the related call, and three integer parameters that this interface gives
 * no meaning.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("3ACB216B-40BD-487A-8672-5CE77BD7E3A3")]
[TypeLibType(4352)]
[ComImport]
public interface ITAddressDeviceSpecificEvent
{
    
    
    /// <summary>
    /// These getters carry no DispId of their own; the DispId on each property identifies it to
    /// late-bound callers.
    /// </summary>
    [DispId(1)]
    ITAddress Address { [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [DispId(2)]
    ITCallInfo Call { [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [DispId(3)]
    int lParam1 { [MethodImpl(MethodImplOptions.InternalCall)]
        get; }
    
    
    [DispId(4)]
    int lParam2 { [MethodImpl(MethodImplOptions.InternalCall)]
        get; }
    
    
    [DispId(5)]
    int lParam3 { [MethodImpl(MethodImplOptions.InternalCall)]
        get; }
}
}
