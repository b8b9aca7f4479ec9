/*
 * Declares the managed view of a COM telephony type library. It holds integer enumerations for
 * events, states, causes and capability selectors, a creatable COM class that returns a dispatch
 * interface for an interface ID, and enumerator interfaces over groups, addresses, agent handlers,
 * sessions, strings, calls and call hubs. None of the members hold logic: the runtime interop
 * layer routes every call to the COM object behind it. Attribute values, member order and
 * signatures therefore decide how arguments cross the boundary, and enum values travel as plain
 * integers.
 */
using System; 
using System.Runtime.InteropServices; 
using System.Runtime.InteropServices.ComTypes; 
using System.Runtime.CompilerServices; 

namespace TAPI3Lib { 
/// <summary>
/// Each enum is an int numbered from zero; COM passes these as raw integers, so changing a value
/// silently changes its meaning rather than failing.
/// </summary>
public enum ACDGROUP_EVENT { 
ACDGE_NEW_GROUP = 0, 
ACDGE_GROUP_REMOVED = 1 
} 
public enum ACDQUEUE_EVENT { 
ACDQE_NEW_QUEUE = 0, 
ACDQE_QUEUE_REMOVED = 1 
} 
/// <summary>
/// AC_ values run contiguously from 0 to 47; inserting a member in the middle would shift every
/// later number.
/// </summary>
public enum ADDRESS_CAPABILITY { 
AC_ADDRESSTYPES = 0, 
AC_BEARERMODES = 1, 
AC_MAXACTIVECALLS = 2, 
AC_MAXONHOLDCALLS = 3, 
AC_MAXONHOLDPENDINGCALLS = 4, 
AC_MAXNUMCONFERENCE = 5, 
AC_MAXNUMTRANSCONF = 6, 
AC_MONITORDIGITSUPPORT = 7, 
AC_GENERATEDIGITSUPPORT = 8, 
AC_GENERATETONEMODES = 9, 
AC_GENERATETONEMAXNUMFREQ = 10, 
AC_MONITORTONEMAXNUMFREQ = 11, 
AC_MONITORTONEMAXNUMENTRIES = 12, 
AC_DEVCAPFLAGS = 13, 
AC_ANSWERMODES = 14, 
AC_LINEFEATURES = 15, 
AC_SETTABLEDEVSTATUS = 16, 
AC_PARKSUPPORT = 17, 
AC_CALLERIDSUPPORT = 18, 
AC_CALLEDIDSUPPORT = 19, 
AC_CONNECTEDIDSUPPORT = 20, 
AC_REDIRECTIONIDSUPPORT = 21, 
AC_REDIRECTINGIDSUPPORT = 22, 
AC_ADDRESSCAPFLAGS = 23, 
AC_CALLFEATURES1 = 24, 
AC_CALLFEATURES2 = 25, 
AC_REMOVEFROMCONFCAPS = 26, 
AC_REMOVEFROMCONFSTATE = 27, 
AC_TRANSFERMODES = 28, 
AC_ADDRESSFEATURES = 29, 
AC_PREDICTIVEAUTOTRANSFERSTATES = 30, 
AC_MAXCALLDATASIZE = 31, 
AC_LINEID = 32, 
AC_ADDRESSID = 33, 
AC_FORWARDMODES = 34, 
AC_MAXFORWARDENTRIES = 35, 
AC_MAXSPECIFICENTRIES = 36, 
AC_MINFWDNUMRINGS = 37, 
AC_MAXFWDNUMRINGS = 38, 
AC_MAXCALLCOMPLETIONS = 39, 
AC_CALLCOMPLETIONCONDITIONS = 40, 
AC_CALLCOMPLETIONMODES = 41, 
AC_PERMANENTDEVICEID = 42, 
AC_GATHERDIGITSMINTIMEOUT = 43, 
AC_GATHERDIGITSMAXTIMEOUT = 44, 
AC_GENERATEDIGITMINDURATION = 45, 
AC_GENERATEDIGITMAXDURATION = 46, 
AC_GENERATEDIGITDEFAULTDURATION = 47 
} 
public enum ADDRESS_CAPABILITY_STRING { 
ACS_PROTOCOL = 0, 
ACS_ADDRESSDEVICESPECIFIC = 1, 
ACS_LINEDEVICESPECIFIC = 2, 
ACS_PROVIDERSPECIFIC = 3, 
ACS_SWITCHSPECIFIC = 4, 
ACS_PERMANENTDEVICEGUID = 5 
} 
public enum ADDRESS_EVENT { 
AE_STATE = 0, 
AE_CAPSCHANGE = 1, 
AE_RINGING = 2, 
AE_CONFIGCHANGE = 3, 
AE_FORWARD = 4, 
AE_NEWTERMINAL = 5, 
AE_REMOVETERMINAL = 6, 
AE_MSGWAITON = 7, 
AE_MSGWAITOFF = 8, 
/// <summary>
/// AE_LASTITEM aliases AE_MSGWAITOFF (both 8) to mark the highest value for checks like value &lt;=
/// AE_LASTITEM; since the names share a value, ToString or Enum.GetName on 8 may return either.
/// </summary>
AE_LASTITEM = 8 
} 
public enum ADDRESS_STATE { 
AS_INSERVICE = 0, 
AS_OUTOFSERVICE = 1 
} 
public enum AGENTHANDLER_EVENT { 
AHE_NEW_AGENTHANDLER = 0, 
AHE_AGENTHANDLER_REMOVED = 1 
} 
/// <summary>
/// AE_ names also exist in ADDRESS_EVENT with other meanings (AE_NOT_READY here and AE_STATE there
/// are both 0), so members must be qualified with their enum type.
/// </summary>
public enum AGENT_EVENT { 
AE_NOT_READY = 0, 
AE_READY = 1, 
AE_BUSY_ACD = 2, 
AE_BUSY_INCOMING = 3, 
AE_BUSY_OUTGOING = 4, 
AE_UNKNOWN = 5 
} 
public enum AGENT_SESSION_EVENT { 
ASE_NEW_SESSION = 0, 
ASE_NOT_READY = 1, 
ASE_READY = 2, 
ASE_BUSY = 3, 
ASE_WRAPUP = 4, 
ASE_END = 5 
} 
public enum AGENT_SESSION_STATE { 
ASST_NOT_READY = 0, 
ASST_READY = 1, 
ASST_BUSY_ON_CALL = 2, 
ASST_BUSY_WRAPUP = 3, 
ASST_SESSION_ENDED = 4 
} 
/// <summary>
/// Matches AGENT_EVENT value for value (AS_BUSY_ACD and AE_BUSY_ACD are both 2), so a cast between
/// the two keeps the name; AS_ names also appear in ADDRESS_STATE.
/// </summary>
public enum AGENT_STATE { 
AS_NOT_READY = 0, 
AS_READY = 1, 
AS_BUSY_ACD = 2, 
AS_BUSY_INCOMING = 3, 
AS_BUSY_OUTGOING = 4, 
AS_UNKNOWN = 5 
} 
public enum CALLHUB_EVENT { 
CHE_CALLJOIN = 0, 
CHE_CALLLEAVE = 1, 
CHE_CALLHUBNEW = 2, 
CHE_CALLHUBIDLE = 3, 
/// <summary>
/// CHE_LASTITEM aliases CHE_CALLHUBIDLE at 3; CALLINFOCHANGE_CAUSE, CALL_MEDIA_EVENT,
/// CALL_NOTIFICATION_EVENT and CALL_STATE end with the same kind of alias.
/// </summary>
CHE_LASTITEM = 3 
} 
public enum CALLHUB_STATE { 
CHS_ACTIVE = 0, 
CHS_IDLE = 1 
} 
public enum CALLINFOCHANGE_CAUSE { 
CIC_OTHER = 0, 
CIC_DEVSPECIFIC = 1, 
CIC_BEARERMODE = 2, 
CIC_RATE = 3, 
CIC_APPSPECIFIC = 4, 
CIC_CALLID = 5, 
CIC_RELATEDCALLID = 6, 
CIC_ORIGIN = 7, 
CIC_REASON = 8, 
CIC_COMPLETIONID = 9, 
CIC_NUMOWNERINCR = 10, 
CIC_NUMOWNERDECR = 11, 
CIC_NUMMONITORS = 12, 
CIC_TRUNK = 13, 
CIC_CALLERID = 14, 
CIC_CALLEDID = 15, 
CIC_CONNECTEDID = 16, 
CIC_REDIRECTIONID = 17, 
CIC_REDIRECTINGID = 18, 
CIC_USERUSERINFO = 19, 
CIC_HIGHLEVELCOMP = 20, 
CIC_LOWLEVELCOMP = 21, 
CIC_CHARGINGINFO = 22, 
CIC_TREATMENT = 23, 
CIC_CALLDATA = 24, 
CIC_PRIVILEGE = 25, 
CIC_MEDIATYPE = 26, 
CIC_LASTITEM = 26 
} 
/// <summary>
/// CALLINFO_BUFFER, CALLINFO_LONG and CALLINFO_STRING each number from 0 on their own, so 2 means
/// CIB_CALLDATABUFFER, CIL_CALLERIDADDRESSTYPE or CIS_CALLEDIDNAME depending on the selector type.
/// </summary>
public enum CALLINFO_BUFFER { 
CIB_USERUSERINFO = 0, 
CIB_DEVSPECIFICBUFFER = 1, 
CIB_CALLDATABUFFER = 2, 
CIB_CHARGINGINFOBUFFER = 3, 
CIB_HIGHLEVELCOMPATIBILITYBUFFER = 4, 
CIB_LOWLEVELCOMPATIBILITYBUFFER = 5 
} 
public enum CALLINFO_LONG { 
CIL_MEDIATYPESAVAILABLE = 0, 
CIL_BEARERMODE = 1, 
CIL_CALLERIDADDRESSTYPE = 2, 
CIL_CALLEDIDADDRESSTYPE = 3, 
CIL_CONNECTEDIDADDRESSTYPE = 4, 
CIL_REDIRECTIONIDADDRESSTYPE = 5, 
CIL_REDIRECTINGIDADDRESSTYPE = 6, 
CIL_ORIGIN = 7, 
CIL_REASON = 8, 
CIL_APPSPECIFIC = 9, 
CIL_CALLPARAMSFLAGS = 10, 
CIL_CALLTREATMENT = 11, 
CIL_MINRATE = 12, 
CIL_MAXRATE = 13, 
CIL_COUNTRYCODE = 14, 
CIL_CALLID = 15, 
CIL_RELATEDCALLID = 16, 
CIL_COMPLETIONID = 17, 
CIL_NUMBEROFOWNERS = 18, 
CIL_NUMBEROFMONITORS = 19, 
CIL_TRUNK = 20, 
CIL_RATE = 21, 
CIL_GENERATEDIGITDURATION = 22, 
CIL_MONITORDIGITMODES = 23, 
CIL_MONITORMEDIAMODES = 24 
} 
public enum CALLINFO_STRING { 
CIS_CALLERIDNAME = 0, 
CIS_CALLERIDNUMBER = 1, 
CIS_CALLEDIDNAME = 2, 
CIS_CALLEDIDNUMBER = 3, 
CIS_CONNECTEDIDNAME = 4, 
CIS_CONNECTEDIDNUMBER = 5, 
CIS_REDIRECTIONIDNAME = 6, 
CIS_REDIRECTIONIDNUMBER = 7, 
CIS_REDIRECTINGIDNAME = 8, 
CIS_REDIRECTINGIDNUMBER = 9, 
CIS_CALLEDPARTYFRIENDLYNAME = 10, 
CIS_COMMENT = 11, 
CIS_DISPLAYABLEADDRESS = 12, 
CIS_CALLINGPARTYID = 13 
} 
public enum CALL_MEDIA_EVENT { 
CME_NEW_STREAM = 0, 
CME_STREAM_FAIL = 1, 
CME_TERMINAL_FAIL = 2, 
CME_STREAM_NOT_USED = 3, 
CME_STREAM_ACTIVE = 4, 
CME_STREAM_INACTIVE = 5, 
CME_LASTITEM = 5 
} 
public enum CALL_MEDIA_EVENT_CAUSE { 
CMC_UNKNOWN = 0, 
CMC_BAD_DEVICE = 1, 
CMC_CONNECT_FAIL = 2, 
CMC_LOCAL_REQUEST = 3, 
CMC_REMOTE_REQUEST = 4, 
CMC_MEDIA_TIMEOUT = 5, 
CMC_MEDIA_RECOVERED = 6, 
CMC_QUALITY_OF_SERVICE = 7 
} 
public enum CALL_NOTIFICATION_EVENT { 
CNE_OWNER = 0, 
CNE_MONITOR = 1, 
CNE_LASTITEM = 1 
} 
public enum CALL_PRIVILEGE { 
CP_OWNER = 0, 
CP_MONITOR = 1 
} 
public enum CALL_STATE { 
CS_IDLE = 0, 
CS_INPROGRESS = 1, 
CS_CONNECTED = 2, 
CS_DISCONNECTED = 3, 
CS_OFFERING = 4, 
CS_HOLD = 5, 
CS_QUEUED = 6, 
CS_LASTITEM = 6 
} 
/// <summary>
/// CEC_NONE is 0, so a default-initialized value reads as no cause; the disconnect causes run from
/// 1 to 8.
/// </summary>
public enum CALL_STATE_EVENT_CAUSE { 
CEC_NONE = 0, 
CEC_DISCONNECT_NORMAL = 1, 
CEC_DISCONNECT_BUSY = 2, 
CEC_DISCONNECT_BADADDRESS = 3, 
CEC_DISCONNECT_NOANSWER = 4, 
CEC_DISCONNECT_CANCELLED = 5, 
CEC_DISCONNECT_REJECTED = 6, 
CEC_DISCONNECT_FAILED = 7, 
CEC_DISCONNECT_BLOCKED = 8 
} 
public enum DISCONNECT_CODE { 
DC_NORMAL = 0, 
DC_NOANSWER = 1, 
DC_REJECTED = 2 
} 
/// <summary>
/// Creatable COM class bound to the CLSID in its Guid attribute; TypeLibType 2 is
/// TypeLibTypeFlags.FCanCreate, and new DispatchMapperClass() creates the COM object rather than a
/// managed one.
/// </summary>
[ComImport, Guid("E9225296-C759-11D1-A02B-00C04FB6809F"), TypeLibType((short)2), ClassInterface(ClassInterfaceType.None)] 
public class DispatchMapperClass : ITDispatchMapper, DispatchMapper { 
    /// <summary>
    /// Has no managed body: the extern InternalCall stub forwards to the COM object, passing the
    /// IID as a BSTR and the object as IDispatch, and marshals the result back as IDispatch.
    /// </summary>
    [return: MarshalAs(UnmanagedType.IDispatch)] 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    public virtual extern object QueryDispatchInterface([In, MarshalAs(UnmanagedType.BStr)] string pIID, [In, MarshalAs(UnmanagedType.IDispatch)] object pInterfaceToMap); 
} 
public enum FINISH_MODE { 
FM_ASTRANSFER = 0, 
FM_ASCONFERENCE = 1 
} 
public enum FT_STATE_EVENT_CAUSE { 
FTEC_NORMAL = 0, 
FTEC_END_OF_FILE = 1, 
FTEC_READ_ERROR = 2, 
FTEC_WRITE_ERROR = 3 
} 
public enum FULLDUPLEX_SUPPORT { 
FDS_SUPPORTED = 0, 
FDS_NOTSUPPORTED = 1, 
FDS_UNKNOWN = 2 
} 
/// <summary>
/// TypeLibType 0x10 is TypeLibTypeFlags.FHidden, as spelled out on the sink helpers; in an
/// IUnknown-based interface the methods form the vtable in declared order, so Next, Reset, Skip and
/// Clone must keep this order in every enumerator below.
/// </summary>
[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("5AFC3157-4BCC-11D1-BF80-00805FC147D3"), TypeLibType((short)0x10)] 
public interface IEnumACDGroup { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITACDGroup ppElements, out uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    /// <summary>
    /// Clone yields a second enumerator at the same position, so Reset or Skip on one leaves the
    /// other where it was.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumACDGroup Clone(); 
} 
[ComImport, Guid("1666FCA1-9363-11D0-835C-00AA003CCABD"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((short)0x10)] 
public interface IEnumAddress { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITAddress ppElements, [In, Out] ref uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumAddress Clone(); 
} 
[TypeLibType((short)0x10), Guid("587E8C28-9802-11D1-A0A4-00805FC147D3"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), ComImport] 
public interface IEnumAgentHandler { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITAgentHandler ppElements, out uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumAgentHandler Clone(); 
} 
[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("5AFC314E-4BCC-11D1-BF80-00805FC147D3"), TypeLibType((short)0x10)] 
public interface IEnumAgentSession { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITAgentSession ppElements, out uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumAgentSession Clone(); 
} 
[ComImport, TypeLibType((short)0x10), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("35372049-0BC6-11D2-A033-00C04FB6809F")] 
public interface IEnumBstr { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.BStr)] out string ppStrings, [In, Out] ref uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumBstr Clone(); 
} 
[ComImport, Guid("AE269CF6-935E-11D0-835C-00AA003CCABD"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((short)0x10)] 
public interface IEnumCall { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITCallInfo ppElements, [In, Out] ref uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumCall Clone(); 
} 
[ComImport, TypeLibType((short)0x10), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("A3C15450-5B92-11D1-8F4E-00C04FB6809F")] 
public interface IEnumCallHub { 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Next([In] uint celt, [MarshalAs(UnmanagedType.Interface)] out ITCallHub ppElements, [In, Out] ref uint pceltFetched); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Reset(); 
    /// <summary>
    /// Skip advances by celt without returning elements; skipping past the end gives a success
    /// code, not an exception.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)] 
    void Skip([In] uint celt); 
    [MethodImpl(MethodImplOptions.InternalCall)] 
    [return: MarshalAs(UnmanagedType.Interface)] 
    IEnumCallHub Clone(); 
} 
} 
