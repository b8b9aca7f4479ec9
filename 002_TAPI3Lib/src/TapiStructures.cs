/*
 * Declares value types that mirror native structures for TAPI 3 and media interop, each with a
 * fixed sequential or explicit layout at 4-byte packing.
 */
using System;
using System.Runtime.InteropServices;

namespace TAPI3Lib
{
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct TAPI_CUSTOMTONE
    {
        public uint dwFrequency;
        public uint dwCadenceOn;
        public uint dwCadenceOff;
        public uint dwVolume;
    }

    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct TAPI_DETECTTONE
    {
        public uint dwAppSpecific;
        public uint dwDuration;
        public uint dwFrequency1;
        public uint dwFrequency2;
        public uint dwFrequency3;
    }

    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    [ComConversionLoss]
    public struct _AMMediaType
    {
        public Guid majortype;
        public Guid subtype;
        public int bFixedSizeSamples;
        public int bTemporalCompression;
        public uint lSampleSize;
        public Guid formattype;
        /// <summary>
        /// pUnk marshals as an IUnknown interface pointer, while pbFormat stays a raw pointer, so
        /// reading the block it points to needs manual marshaling.
        /// </summary>
        [MarshalAs(UnmanagedType.IUnknown)]
        public object pUnk;
        public uint cbFormat;
        [ComConversionLoss]
        public IntPtr pbFormat;
    }

    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct _RemotableHandle
    {
        public int fContext;
        public __MIDL_IWinTypes_0009 u;
    }

    /// <summary>
    /// hInproc and hRemote both sit at offset 0 and share storage: writing one overwrites the
    /// other, and the struct is 4 bytes.
    /// </summary>
    [StructLayout(LayoutKind.Explicit, Pack = 4)]
    public struct __MIDL_IWinTypes_0009
    {
        [FieldOffset(0)]
        public int hInproc;
        [FieldOffset(0)]
        public int hRemote;
    }
}
