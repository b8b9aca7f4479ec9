/*
 * Declares a read-only COM interface that holds the outcome of
 * ITAddressTranslation.TranslateAddress. It gives a dialable string, a displayable string, the
 * current and destination country codes, and a translation-results int.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("AFC15945-8D40-11D1-A09E-00805FC147D3")]
[TypeLibType(4160)]
[ComImport]
public interface ITAddressTranslationInfo
{
    
    
    [DispId(1)]
    string DialableString { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [DispId(2)]
    string DisplayableString { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get; }
    
    
    [DispId(3)]
    int CurrentCountryCode { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        get; }
    
    
    [DispId(4)]
    int DestinationCountryCode { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        get; }
    
    
    /// <summary>
    /// TranslationResults is a raw int, and this interface defines no enum for it, so callers must
    /// interpret the value themselves.
    /// </summary>
    [DispId(5)]
    int TranslationResults { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        get; }
}
}
