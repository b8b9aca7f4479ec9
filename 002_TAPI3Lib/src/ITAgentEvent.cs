/*
 * Declares a COM interface for an agent notification that pairs the ITAgent concerned with an
 * AGENT_EVENT value; both getters are read-only, and failures surface as exceptions.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("5AFC314A-4BCC-11D1-BF80-00805FC147D3")]
[TypeLibType(4160)]
[ComImport]
public interface ITAgentEvent
{
    
    
    [DispId(1)]
    ITAgent Agent { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        get; }
    
    
    [DispId(2)]
    AGENT_EVENT Event { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        get; }
}
}
