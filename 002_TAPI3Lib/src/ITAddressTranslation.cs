/*
 * Declares a COM interface that turns an address string into dialable and displayable forms and
 * lists the locations and calling cards used for that. TranslateAddress returns its results in an
 * ITAddressTranslationInfo. Locations and CallingCards each pair a VARIANT property with an
 * Enumerate method.
 */
namespace TAPI3Lib {

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
[Guid("0C4D8F03-8DDB-11D1-A09E-00805FC147D3")]
[TypeLibType(4160)]
[ComImport]
public interface ITAddressTranslation
{
    
    
    /// <summary>
    /// pAddressToTranslate crosses as a BSTR, and lCard and lTranslateOptions pass through
    /// unchanged for the COM object to interpret.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x40001)]
    [return: MarshalAs(UnmanagedType.Interface)]
    ITAddressTranslationInfo TranslateAddress([In()] [MarshalAs(UnmanagedType.BStr)] string pAddressToTranslate, [In()] int lCard, [In()] int lTranslateOptions);
    
    
    /// <summary>
    /// hwndOwner is a window handle carried as a 32-bit int, so an IntPtr handle must be converted
    /// with ToInt32 first.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x40002)]
    void TranslateDialog([In()] int hwndOwner, [In()] [MarshalAs(UnmanagedType.BStr)] string pAddressIn);
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x40003)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumLocation EnumerateLocations();
    
    
    [DispId(0x40004)]
    object Locations { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x40004)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
    
    
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(0x40005)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [TypeLibFunc(((short)(64)))]
    IEnumCallingCard EnumerateCallingCards();
    
    
    [DispId(0x40006)]
    object CallingCards { [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x40006)]
        [return: MarshalAs(UnmanagedType.Struct)]
        get; }
}
}
