/*
 * Declares a COM event interface that reports an ADDRESS_EVENT together with the address it
 * concerns and a terminal.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("831CE2D1-83B5-11D1-BB5C-00C04FB6809F")]
[TypeLibType(4352)]
[ComImport]
public interface ITAddressEvent
{
    
    
    [DispId(1)]
    ITAddress Address { [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [DispId(2)]
    ADDRESS_EVENT Event { [MethodImpl(MethodImplOptions.InternalCall)]
        get; }
    
    
    /// <summary>
    /// Comes back as an ITTerminal wrapper, which can be passed to ITAddress2.GetPhoneFromTerminal
    /// to get the matching phone.
    /// </summary>
    [DispId(3)]
    ITTerminal Terminal { [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
}
}
