/*
 * Exposes a COM line tool whose lines are reached through the IDrawLineList returned by Lines.
 * AddLine takes two double coordinate pairs and returns an int, while Clicked takes an integer
 * coordinate pair and returns an int. AxisPoint and ScreenPoint each turn a coordinate pair into
 * an ITeePoint2D reference, one from doubles and one from ints. Selected, Button and the two
 * Enable flags are read-write settings on the same object.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("5970102E-E487-4B12-88A8-A7930EF23E5D"), TypeLibType((short) 4160)]
    public interface IDrawLineTool : ICustomToolSeries
    {
        /// <summary>
        /// Series is marshaled as a VARIANT, so values of different COM types can pass through this
        /// one property.
        /// </summary>
        [DispId(14)]
        object Series { [MethodImpl(MethodImplOptions.InternalCall), DispId(14)] [return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(14)] [param: In, MarshalAs(UnmanagedType.Struct)] set; }

        [DispId(1)]
        ITeePoint2D FromPoint { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        ITeePoint2D ToPoint { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Both converters return an interface reference, so the caller receives a COM wrapper
        /// rather than a copied value.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ITeePoint2D AxisPoint([In] double X, [In] double Y);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        int Clicked([In] int X, [In] int Y);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void DeleteSelected();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ITeePoint2D ScreenPoint([In] int X, [In] int Y);

        [DispId(7)]
        IDrawLineList Lines { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// The setters of Selected, Button, EnableDraw and EnableSelect mark their value [In], so
        /// it is marshaled to the native side only.
        /// </summary>
        [DispId(8)]
        int Selected { [DispId(8), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] [param: In] set; }

        [DispId(9)]
        EMouseButton Button { [DispId(9), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] [param: In] set; }

        [DispId(10)]
        bool EnableDraw { [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] [param: In] set; }

        [DispId(11)]
        bool EnableSelect { [MethodImpl(MethodImplOptions.InternalCall), DispId(11)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(11)] [param: In] set; }

        [DispId(13)]
        IPen Pen { [MethodImpl(MethodImplOptions.InternalCall), DispId(13)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// AddLine is declared last even though its DispId of 12 is lower than Pen's 13; vtable
        /// slots follow declaration order, so moving it would change the layout the native object
        /// expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        int AddLine([In] double FromX, [In] double FromY, [In] double ToX, [In] double ToY);
    }
}
