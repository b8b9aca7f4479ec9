/*
 * Declares enums used with TAPI 3 calls. TAPI_EVENT, TAPI_GATHERTERM and TAPI_TONEMODE use
 * single-bit values that can be OR-ed into one mask, while the terminal enums are small codes
 * counting up from 0.
 */
namespace TAPI3Lib
{
    /// <summary>
    /// No Flags attribute is set, so a combined value such as TE_ADDRESS | TE_CALLSTATE (10) prints
    /// as 10 rather than as member names.
    /// </summary>
    public enum TAPI_EVENT
    {
        TE_TAPIOBJECT = 1,
        TE_ADDRESS = 2,
        TE_CALLNOTIFICATION = 4,
        TE_CALLSTATE = 8,
        TE_CALLMEDIA = 16,
        TE_CALLHUB = 32,
        TE_CALLINFOCHANGE = 64,
        TE_PRIVATE = 128,
        TE_REQUEST = 256,
        TE_AGENT = 512,
        TE_AGENTSESSION = 1024,
        TE_QOSEVENT = 2048,
        TE_AGENTHANDLER = 4096,
        TE_ACDGROUP = 8192,
        TE_QUEUE = 16384,
        TE_DIGITEVENT = 32768,
        TE_GENERATEEVENT = 65536,
        TE_ASRTERMINAL = 131072,
        TE_TTSTERMINAL = 262144,
        TE_FILETERMINAL = 524288,
        TE_TONETERMINAL = 1048576,
        TE_PHONEEVENT = 2097152,
        TE_TONEEVENT = 4194304,
        TE_GATHERDIGITS = 8388608,
        TE_ADDRESSDEVSPECIFIC = 16777216,
        TE_PHONEDEVSPECIFIC = 33554432
    }

    public enum TAPI_GATHERTERM
    {
        TGT_BUFFERFULL = 1,
        TGT_TERMDIGIT = 2,
        TGT_FIRSTTIMEOUT = 4,
        TGT_INTERTIMEOUT = 8,
        TGT_CANCEL = 16
    }

    public enum TAPI_TONEMODE
    {
        /// <summary>
        /// No member is 0, so default(TAPI_TONEMODE) names no mode.
        /// </summary>
        TTM_RINGBACK = 2,
        TTM_BUSY = 4,
        TTM_BEEP = 8,
        TTM_BILLING = 16
    }

    public enum TERMINAL_DIRECTION
    {
        TD_CAPTURE = 0,
        TD_RENDER = 1,
        TD_BIDIRECTIONAL = 2,
        TD_MULTITRACK_MIXED = 3,
        /// <summary>
        /// TD_NONE is 4, not 0; default(TERMINAL_DIRECTION) is TD_CAPTURE.
        /// </summary>
        TD_NONE = 4
    }

    public enum TERMINAL_MEDIA_STATE
    {
        TMS_IDLE = 0,
        TMS_ACTIVE = 1,
        TMS_PAUSED = 2,
        /// <summary>
        /// TMS_LASTITEM shares 2 with TMS_PAUSED, so the two cannot both be case labels in one
        /// switch.
        /// </summary>
        TMS_LASTITEM = 2
    }

    public enum TERMINAL_STATE
    {
        TS_INUSE = 0,
        TS_NOTINUSE = 1
    }

    public enum TERMINAL_TYPE
    {
        TT_STATIC = 0,
        TT_DYNAMIC = 1
    }
}
