/*
 * Declares the horizontal line series contract of a COM object for .NET callers, with every member
 * an InternalCall that the runtime forwards to the native object. The get/set properties cover
 * stair drawing, line height, 3D darkening, colouring, transparency and stacking. Pointer,
 * LinePen, Brush and Outline have only getters and return COM interface references. Declaration
 * order and DispIds must stay as they are to match the native interface.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(0x1040), Guid("C793DB5D-E235-4248-87AD-E436822E64F2")]
    public interface IHorizLineSeries : ILineSeries
    {
        [DispId(1)]
        IPointer Pointer { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        bool Stairs { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(3)]
        bool InvertedStairs { [DispId(3), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(3), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(4)]
        IPen LinePen { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// LineBrush carries an EBrushStyle enum value with a getter and setter, unlike Brush
        /// below, which is a getter-only IBrush reference.
        /// </summary>
        [DispId(5)]
        EBrushStyle LineBrush { [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] set; }

        [DispId(6)]
        bool ClickableLine { [DispId(6), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] set; }

        [DispId(0x4c)]
        int LineHeight { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4c)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4c)] set; }

        [DispId(0x49)]
        bool Dark3D { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x49)] get; [DispId(0x49), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(9)]
        IBrush Brush { [DispId(9), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x51)]
        bool ColorEachLine { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x51)] get; [DispId(0x51), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(7)]
        IPen Outline { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x52)]
        int Transparency { [DispId(0x52), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x52), MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Stacked takes an ECustomSeriesStack enum value, which interop marshals as its underlying
        /// integer.
        /// </summary>
        [DispId(8)]
        ECustomSeriesStack Stacked { [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] get; [DispId(8), MethodImpl(MethodImplOptions.InternalCall)] set; }
    }
}
