/*
 * Declares a COM import contract with three load calls: a file name or a URL, each marshaled as a
 * BSTR, or a stream object passed as a VARIANT.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("B6C10497-FB89-11D4-93C9-006008A7EED4"), TypeLibType(0x1040)]
    public interface IImport
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void LoadFromURL([MarshalAs(UnmanagedType.BStr), In] string URL);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromStream([MarshalAs(UnmanagedType.Struct), In] object AStream);
    }
}
