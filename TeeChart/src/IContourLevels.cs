/*
 * Declares a read-only COM-imported collection that returns contour levels by integer index.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    ///A collection of IContourLevel objects.
    ///</summary>
    [Guid("F66470FB-1309-47FF-A790-26E2E38BEBD0")]
    [ComImport()]
    [TypeLibType(((short)(0x1040)))]
    public interface IContourLevels
    {

        /// <summary>
        /// IndexerName exposes this indexer as Items for languages without C# indexer syntax. Each
        /// element returns as a COM interface pointer.
        /// </summary>
        [DispId(1)]
        [IndexerName("Items")]
        IContourLevel this[[In()] int Index]
        {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
}
