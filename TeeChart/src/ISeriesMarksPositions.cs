/*
 * Exposes a COM collection whose indexer yields ISeriesMarkPosition objects and whose Automatic
 * method takes the same integer index.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("B6C10509-FB89-11D4-93C9-006008A7EED4")]
    [ComImport]
    public interface ISeriesMarksPositions
    {
        /// <summary>
        /// IndexerName makes other .NET languages see this indexer as Position. Late-bound callers
        /// reach it through DispId 1.
        /// </summary>
        [IndexerName("Position"), DispId(1)]
        ISeriesMarkPosition this[[In] int Index] { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void Automatic([In] int Index);
    }
}
