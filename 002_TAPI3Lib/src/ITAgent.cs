/*
 * Declares a COM interface for an agent: its identity, a settable state and measurement period,
 * and read-only call statistics. CreateSession and CreateSessionWithPIN each bind the agent to an
 * ITACDGroup and an ITAddress. Existing sessions can be read through AgentSessions or
 * EnumerateAgentSessions.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("5770ECE5-4B27-11D1-BF80-00805FC147D3")]
[TypeLibType(4160)]
[ComImport]
public interface ITAgent
{
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumAgentSession EnumerateAgentSessions();
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(2)]
    [return: MarshalAs(UnmanagedType.Interface)]
    ITAgentSession CreateSession([In()] [MarshalAs(UnmanagedType.Interface)] ITACDGroup pACDGroup, [In()] [MarshalAs(UnmanagedType.Interface)] ITAddress pAddress);
    
    
    /// <summary>
    /// Differs from CreateSession only by the extra pPIN argument, which crosses as a BSTR.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(3)]
    [return: MarshalAs(UnmanagedType.Interface)]
    ITAgentSession CreateSessionWithPIN([In()] [MarshalAs(UnmanagedType.Interface)] ITACDGroup pACDGroup, [In()] [MarshalAs(UnmanagedType.Interface)] ITAddress pAddress, [In()] [MarshalAs(UnmanagedType.BStr)] string pPIN);
    
    
    [DispId(4)]
    string ID { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [DispId(5)]
    string User { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    /// <summary>
    /// State and MeasurementPeriod are the only settable properties here; writes go straight to the
    /// COM object, and a rejected value surfaces as an exception.
    /// </summary>
    [DispId(6)]
    AGENT_STATE State {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [param: In()]
        set;
    }
    
    
    [DispId(7)]
    int MeasurementPeriod {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [param: In()]
        set;
    }
    
    
    /// <summary>
    /// Currency marshaling maps the COM CY type, a 64-bit integer scaled by 10,000, onto decimal,
    /// so a native 123456 arrives as 12.3456.
    /// </summary>
    [DispId(8)]
    decimal OverallCallRate { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Currency)]
        get; }
    
    
    [DispId(9)]
    int NumberOfACDCalls { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        get; }
    
    
    [DispId(10)]
    int NumberOfIncomingCalls { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        get; }
    
    
    [DispId(11)]
    int NumberOfOutgoingCalls { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        get; }
    
    
    /// <summary>
    /// The talk, call and wrap-up totals are plain ints, and the interface declares no unit for
    /// them.
    /// </summary>
    [DispId(12)]
    int TotalACDTalkTime { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        get; }
    
    
    [DispId(13)]
    int TotalACDCallTime { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        get; }
    
    
    [DispId(14)]
    int TotalWrapUpTime { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        get; }
    
    
    /// <summary>
    /// Arrives as an object that wraps a VARIANT; cast it, or use EnumerateAgentSessions to get a
    /// typed enumerator.
    /// </summary>
    [DispId(15)]
    object AgentSessions { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
}
}
