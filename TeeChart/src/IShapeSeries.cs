/*
 * Declares the COM interface of a shape series. Its position is held in the X0, X1, Y0 and Y1
 * doubles; its drawing goes through Brush, Pen, Font and Gradient objects; and its text is an
 * IStrings list with horizontal and vertical alignment. An image can be loaded by file name or
 * cleared. Brush, Pen, Font, Gradient and Text have getters only, so this interface cannot replace
 * those objects.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Vtable slots follow the member declaration order, so reordering members would make
    /// early-bound calls reach the wrong methods. DispIds cover only late binding.
    /// </summary>
    [Guid("B6C104C8-FB89-11D4-93C9-006008A7EED4"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IShapeSeries
    {
        [DispId(1)]
        ETextAlignment Alignment { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] [param: In] set; }

        /// <summary>
        /// The brush is returned as an interface pointer, so the caller receives a runtime wrapper
        /// around the COM brush object.
        /// </summary>
        [DispId(2)]
        IBrush Brush { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(3)]
        IChartFont Font { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(4)]
        IPen Pen { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(5)]
        bool RoundRectangle { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] get; [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(6)]
        EShapeStyle Style { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] [param: In] set; }

        [DispId(7)]
        IStrings Text { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(8)]
        bool Transparent { [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] get; [DispId(8), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// X0, X1, Y0 and Y1 are doubles that are read and written as plain values, with no checks
        /// on this side.
        /// </summary>
        [DispId(9)]
        double X0 { [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] get; [DispId(9), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(10)]
        double X1 { [DispId(10), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] [param: In] set; }

        [DispId(11)]
        EShapeXYStyle XYStyle { [MethodImpl(MethodImplOptions.InternalCall), DispId(11)] get; [DispId(11), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(12)]
        double Y0 { [MethodImpl(MethodImplOptions.InternalCall), DispId(12)] get; [DispId(12), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(13)]
        double Y1 { [MethodImpl(MethodImplOptions.InternalCall), DispId(13)] get; [DispId(13), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// The file name is marshaled as a BSTR and is not validated on the .NET side.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        void ShapeImageLoad([In, MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        void ShapeImageClear();

        /// <summary>
        /// VertAlign carries DispId 16 yet sits after ShapeImageClear. Its place in the
        /// declaration, not its DispId, fixes its vtable slot.
        /// </summary>
        [DispId(16)]
        ETeeVertAlign VertAlign { [DispId(16), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(16), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(17)]
        IGradient Gradient { [MethodImpl(MethodImplOptions.InternalCall), DispId(17)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
