/*
 * Declares a COM-imported interface through which managed code reads and sets properties of a
 * donut-style series and converts between angles and points. Every call is forwarded by the
 * runtime's COM wrapper to the native object. No member has a managed body: each is marked
 * InternalCall and tagged with a DispId that identifies it to IDispatch callers. Members must stay
 * in their declared order, because a ComImport interface maps them to vtable slots in that order,
 * and inserting or moving one shifts every later slot.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport means instances come only from casting a COM object, and the Guid is the interface
    /// ID the runtime queries for, so it must match the native type exactly.
    /// </summary>
    [ComImport, Guid("41A5C203-7F36-4E11-840D-D41230760D8E"), TypeLibType((short) 4160)]
    public interface IDonutSeries : IPieSeries
    {
        [DispId(1)]
        int XRadius { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] [param: In] set; }

        [DispId(2)]
        int YRadius { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [param: In] set; }

        /// <summary>
        /// XCenter, YCenter, CircleWidth and CircleHeight have getters only, so managed code can
        /// read these values but cannot assign them through this interface.
        /// </summary>
        [DispId(4)]
        int XCenter { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; }

        [DispId(5)]
        int YCenter { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] get; }

        [DispId(6)]
        int CircleWidth { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; }

        [DispId(7)]
        int CircleHeight { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] get; }

        /// <summary>
        /// The color travels as a 32-bit unsigned value; ComAliasName only records that the type
        /// library names it stdole.OLE_COLOR and does not change the marshaling.
        /// </summary>
        [DispId(8), ComAliasName("stdole.OLE_COLOR")]
        uint CircleBackColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] [return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] [param: In, ComAliasName("stdole.OLE_COLOR")] set; }

        [DispId(9)]
        bool Circled { [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(9)] [param: In] set; }

        [DispId(10)]
        int RotationAngle { [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(10)] [param: In] set; }

        /// <summary>
        /// Takes a double angle and two double radii and returns a TeePoint2D, while PointToAngle
        /// below goes the other way, from two integer coordinates to a double angle.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        TeePoint2D AngleToPoint([In] double Angle, [In] double AXRadius, [In] double AYRadius);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        double PointToAngle([In] int XCoord, [In] int YCoord);

        [DispId(22)]
        bool UsePatterns { [MethodImpl(MethodImplOptions.InternalCall), DispId(22)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(22)] [param: In] set; }

        [DispId(23)]
        IValueList PieValues { [MethodImpl(MethodImplOptions.InternalCall), DispId(23)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(24)]
        bool Dark3D { [MethodImpl(MethodImplOptions.InternalCall), DispId(24)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(24)] [param: In] set; }

        [DispId(25)]
        int ExplodeBiggest { [MethodImpl(MethodImplOptions.InternalCall), DispId(25)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(25)] [param: In] set; }

        /// <summary>
        /// 0x1a is 26, so the dispatch IDs run on from ExplodeBiggest at 25 to ExplodedSlice at 27.
        /// </summary>
        [DispId(0x1a)]
        IPieOtherSlice OtherSlice { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(27)]
        IExplodedSlices ExplodedSlice { [MethodImpl(MethodImplOptions.InternalCall), DispId(27)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(28)]
        IPen PiePen { [MethodImpl(MethodImplOptions.InternalCall), DispId(28)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(3)]
        ITeeShadow Shadow { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(13)]
        int AngleSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(13)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(13)] [param: In] set; }

        [DispId(111)]
        int DonutPercent { [MethodImpl(MethodImplOptions.InternalCall), DispId(111)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(111)] [param: In] set; }
    }
}
