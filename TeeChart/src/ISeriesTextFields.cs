/*
 * Wraps the COM collection of ISeriesTextField objects. It offers an indexed read, a Count, and
 * Delete and Clear calls, and the runtime's COM interop layer forwards each one to the underlying
 * object.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("4061F8F5-1D1C-11D5-9401-006008A7EED4")]
    [ComImport]
    public interface ISeriesTextFields
    {
        /// <summary>
        /// Other .NET languages see this indexer as Items. The integer index goes straight to the
        /// COM object and is not checked on the .NET side.
        /// </summary>
        [IndexerName("Items"), DispId(1)]
        ISeriesTextField this[[In] int Index] { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void Delete([In] int Index);

        [DispId(4)]
        int Count { [DispId(4), MethodImpl(MethodImplOptions.InternalCall)] get; }
    }
}
