/*
 * Declares the COM interface of a Smith chart series built on ICircledSeries. It has radius
 * settings, a read-only center and circle size, color and rotation settings, two conversions
 * between angles and positions, and getters for pens, fonts, value lists and a pointer. The
 * runtime's COM interop layer forwards each call to the underlying object.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Declaration order, not DispId, fixes the vtable slots for early-bound calls. The DispIds
    /// here are out of sequence (21 and 22 come before 13), and each must stay paired with its
    /// member as declared.
    /// </summary>
    [Guid("69A3C18D-728E-47B5-9144-7C58B59AA42D"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface ISmithSeries : ICircledSeries
    {
        [DispId(1)]
        int XRadius { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] [param: In] set; }

        [DispId(2)]
        int YRadius { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// XCenter, YCenter, CircleWidth and CircleHeight have getters only. Their values come from
        /// the COM object and cannot be set through this interface.
        /// </summary>
        [DispId(4)]
        int XCenter { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; }

        [DispId(5)]
        int YCenter { [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] get; }

        [DispId(6)]
        int CircleWidth { [DispId(6), MethodImpl(MethodImplOptions.InternalCall)] get; }

        [DispId(7)]
        int CircleHeight { [DispId(7), MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// OLE_COLOR is a 32-bit unsigned value, hence uint. ComAliasName keeps the type-library
        /// alias on the property, on the getter's result and on the setter's argument.
        /// </summary>
        [DispId(8)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint CircleBackColor { [DispId(8), MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] [param: In, ComAliasName("stdole.OLE_COLOR")] set; }

        [DispId(9)]
        bool Circled { [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] [param: In] set; }

        [DispId(10)]
        int RotationAngle { [DispId(10), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] [param: In] set; }

        /// <summary>
        /// Takes the angle and both radii as doubles. It returns TeePoint2D, not the ITeePoint2D
        /// interface that the mark-position getters return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        TeePoint2D AngleToPoint([In] double Angle, [In] double AXRadius, [In] double AYRadius);

        /// <summary>
        /// Runs the other way from AngleToPoint: it takes integer coordinates and returns the angle
        /// as a double.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        double PointToAngle([In] int XCoord, [In] int YCoord);

        [DispId(21)]
        IPen CCirclePen { [DispId(21), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(22)]
        IPen CirclePen { [MethodImpl(MethodImplOptions.InternalCall), DispId(22)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(13)]
        bool CLabels { [DispId(13), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(13), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(14)]
        ITeeFont CLabelsFont { [DispId(14), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// ResistenceValues and ReactanceValues return IValueList interface pointers wrapped by the
        /// runtime.
        /// </summary>
        [DispId(15)]
        IValueList ResistenceValues { [DispId(15), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(16)]
        IValueList ReactanceValues { [DispId(16), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(17)]
        IPointer Pointer { [MethodImpl(MethodImplOptions.InternalCall), DispId(17)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(18)]
        IPen RCirclePen { [MethodImpl(MethodImplOptions.InternalCall), DispId(18)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(19)]
        bool RLabels { [DispId(19), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(19), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(20)]
        ITeeFont RLabelsFont { [DispId(20), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
