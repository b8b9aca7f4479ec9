/*
 * Gathers string and integer constants under one abstract type for code that drives TAPI 3 through
 * COM interop. The strings are braced GUID texts for terminal classes and protocols. In each
 * integer group, every value is a single power of two, so values from one group can be combined
 * with bitwise OR and tested with AND.
 */
using System.Runtime.InteropServices;

namespace TAPI3Lib
{
    /// <summary>
    /// The Guid attribute gives the class a fixed COM identity; being abstract, it is never
    /// instantiated and its members are read through the type name.
    /// </summary>
    [Guid("05B96A7A-DD39-11D0-8ED3-00C04FB6809F")]
    public abstract class TapiConstants
    {
        /// <summary>
        /// Being const, each string is copied into calling assemblies at compile time, so callers
        /// must be rebuilt to see a changed value.
        /// </summary>
        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_VideoWindowTerm = "{F7438990-D6EB-11D0-82A6-00AA00B5CA1B}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_VideoInputTerminal = "{AAF578EC-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_HandsetTerminal = "{AAF578EB-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_HeadsetTerminal = "{AAF578ED-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_SpeakerphoneTerminal = "{AAF578EE-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_MicrophoneTerminal = "{AAF578EF-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_SpeakersTerminal = "{AAF578F0-DC70-11D0-8ED3-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_MediaStreamTerminal = "{E2F7AEF7-4971-11D1-A671-006097C9A2E8}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_FileRecordingTerminal = "{521F3D06-C3D0-4511-8617-86B9A783DA77}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string CLSID_String_FilePlaybackTerminal = "{0CB9914C-79CD-47DC-ADB0-327F47CEFB20}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string TAPIPROTOCOL_String_PSTN = "{831CE2D6-83B5-11D1-BB5C-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string TAPIPROTOCOL_String_H323 = "{831CE2D7-83B5-11D1-BB5C-00C04FB6809F}";

        [MarshalAs(UnmanagedType.BStr)]
        public const string TAPIPROTOCOL_String_Multicast = "{831CE2D8-83B5-11D1-BB5C-00C04FB6809F}";

        /// <summary>
        /// Example: LINEADDRESSTYPE_PHONENUMBER | LINEADDRESSTYPE_IPADDRESS gives 17, and 17 &amp;
        /// LINEADDRESSTYPE_SDP is 0, so SDP is not set.
        /// </summary>
        public const int LINEADDRESSTYPE_PHONENUMBER = 1;
        public const int LINEADDRESSTYPE_SDP = 2;
        public const int LINEADDRESSTYPE_EMAILNAME = 4;
        public const int LINEADDRESSTYPE_DOMAINNAME = 8;
        public const int LINEADDRESSTYPE_IPADDRESS = 16;

        public const int LINEDIGITMODE_PULSE = 1;
        public const int LINEDIGITMODE_DTMF = 2;
        public const int LINEDIGITMODE_DTMFEND = 4;

        /// <summary>
        /// These values are not in ascending order; AUDIO | VIDEO gives 32776, and testing a mask
        /// needs the exact constant, not a range check.
        /// </summary>
        public const int TAPIMEDIATYPE_AUDIO = 8;
        public const int TAPIMEDIATYPE_VIDEO = 32768;
        public const int TAPIMEDIATYPE_DATAMODEM = 16;
        public const int TAPIMEDIATYPE_G3FAX = 32;
        public const int TAPIMEDIATYPE_MULTITRACK = 65536;
    }
}
