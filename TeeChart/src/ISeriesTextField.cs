/*
 * Describes one text field as a COM object with a settable integer FieldIndex and a settable
 * string FieldName. ISeriesTextFields hands these objects out, and ISeriesTextSource.AddField
 * returns them.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [Guid("4061F8F7-1D1C-11D5-9401-006008A7EED4"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface ISeriesTextField
    {
        [DispId(1)]
        int FieldIndex { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// The name crosses the COM boundary as a BSTR in both directions.
        /// </summary>
        [DispId(2)]
        string FieldName { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    }
}
