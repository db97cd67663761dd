/*
 * Declares the COM interface of a text data source that extends ITeeLinked. It has calls to open
 * and close the source, to load it from a stream, a file or a URL, and AddField, which returns an
 * ISeriesTextField. Each method is dispatched to the underlying COM object.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("4061F8F0-1D1C-11D5-9401-006008A7EED4")]
    [ComImport]
    public interface ISeriesTextSource : ITeeLinked
    {
        /// <summary>
        /// DispId -552 is the standard OLE about-box identifier. The new modifier hides the
        /// ITeeLinked member of the same name.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        new void AboutBox();

        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        void Close();

        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void Load();

        /// <summary>
        /// UnmanagedType.Struct makes the object argument travel as a VARIANT.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        void LoadAsStream([In, MarshalAs(UnmanagedType.Struct)] object AStream);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void LoadFromFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        void LoadFromURL([In, MarshalAs(UnmanagedType.BStr)] string URL);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void Open();

        /// <summary>
        /// The name goes as a BSTR together with an integer index, and the created field comes back
        /// as an interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ISeriesTextField AddField([In, MarshalAs(UnmanagedType.BStr)] string AName, [In] int AIndex);
    }
}
