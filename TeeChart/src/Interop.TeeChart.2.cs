/*
 * Declares managed views of the COM interfaces for an arrow series, the chart's 3D aspect
 * settings, an average function and the chart's axes, so .NET code can drive the COM chart objects
 * through runtime callable wrappers. No member has a managed body: each is marked InternalCall, so
 * every call goes through the runtime's COM interop layer to the underlying object. Members
 * returned as other interfaces come back wrapped as those interfaces, which lets callers walk from
 * the axes to one axis, or from an arrow series to its value lists. Casting a wrapped object to
 * one of these interfaces queries it for the interface's Guid.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace TeeChart
{
    /// <summary>
    /// COM interface for IArrowSeries.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C104C9-FB89-11D4-93C9-006008A7EED4")]
    public interface IArrowSeries : TeeChart.IPointSeries
    {
        /// <summary>
        /// Only a getter is declared, so callers can read the pointer object through this interface
        /// but can never assign a different one.
        /// </summary>
        [DispId(1)]
        TeeChart.IPointer Pointer
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// The getter and setter carry the same DispId, as IDispatch expects: a property's get and
        /// put share one member id and differ only in invocation kind.
        /// </summary>
        [DispId(2)]
        bool Dark3D
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(2)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(2)]
            [param: In()]
            set;
        }

        /// <summary>
        /// DispIds jump here from 2 to 30, so the numbers must match the type library rather than
        /// the order of members. Order still matters separately: for an imported interface the
        /// runtime maps members to vtable slots in declaration order, so reordering members changes
        /// which slot each call uses.
        /// </summary>
        [DispId(30)]
        int ArrowHeight
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(30)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(30)]
            [param: In()]
            set;
        }

        [DispId(31)]
        int ArrowWidth
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(31)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(31)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The four value lists, start and end for X and Y, are each exposed by a getter only, so
        /// this interface offers no way to replace a whole list.
        /// </summary>
        [DispId(32)]
        TeeChart.IValueList EndXValues
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(32)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(33)]
        TeeChart.IValueList EndYValues
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(33)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(34)]
        TeeChart.IValueList StartXValues
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(34)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(35)]
        TeeChart.IValueList StartYValues
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(35)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Every argument is marked In and is marshaled only from caller to callee. The label goes
        /// across as a BSTR, and Value is typed with the stdole OLE_COLOR alias over a 32-bit
        /// unsigned int. The int result is whatever the COM object returns.
        /// </summary>
        [DispId(36)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddArrow([In()]double X0, [In()]double Y0, [In()]double X1, [In()]double Y1, [In()] [MarshalAs(UnmanagedType.BStr)] string ALabel, [In()] [ComAliasName("stdole.OLE_COLOR")] uint Value);
    }

    /// <summary>
    /// COM interface for IAspect.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C10490-FB89-11D4-93C9-006008A7EED4")]
    public interface IAspect
    {
        /// <summary>
        /// IAspect has no base interface, so its own member list alone fixes its vtable layout. Its
        /// DispIds start at 83 and do not follow declaration order.
        /// </summary>
        [DispId(83)]
        bool ApplyZOrder
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(83)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(83)]
            [param: In()]
            set;
        }

        [DispId(9)]
        int Chart3DPercent
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(9)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(9)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Height3D is get-only, like Width3D below: both can be read through this interface but
        /// never assigned.
        /// </summary>
        [DispId(85)]
        int Height3D
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(85)]
            get;
        }

        [DispId(30)]
        bool View3D
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(30)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(30)]
            [param: In()]
            set;
        }

        [DispId(84)]
        int Width3D
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(84)]
            get;
        }

        /// <summary>
        /// Rotation and Elevation use the low DispIds 1 and 2, which shows again that ids follow
        /// the type library rather than position.
        /// </summary>
        [DispId(1)]
        int Rotation
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [param: In()]
            set;
        }

        [DispId(2)]
        int Elevation
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(2)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(2)]
            [param: In()]
            set;
        }

        [DispId(4)]
        int Zoom
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(4)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(4)]
            [param: In()]
            set;
        }

        [DispId(3)]
        bool ZoomText
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(3)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(3)]
            [param: In()]
            set;
        }

        [DispId(6)]
        int HorizOffset
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(6)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(6)]
            [param: In()]
            set;
        }

        [DispId(7)]
        int VertOffset
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(7)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(7)]
            [param: In()]
            set;
        }

        [DispId(8)]
        int Tilt
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(8)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(8)]
            [param: In()]
            set;
        }

        [DispId(10)]
        bool Orthogonal
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(10)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(10)]
            [param: In()]
            set;
        }

        [DispId(11)]
        int Perspective
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(11)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(11)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The OpenGL settings come back as an interface wrapper through a getter only. Callers
        /// reach and adjust that object but cannot swap it through this interface.
        /// </summary>
        [DispId(5)]
        TeeChart.ITeeOpenGL OpenGL
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(5)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// OrthoAngle carries DispId 12, the highest of the low-numbered ids here, even though it
        /// is declared last.
        /// </summary>
        [DispId(12)]
        int OrthoAngle
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(12)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(12)]
            [param: In()]
            set;
        }
    }

    /// <summary>
    /// COM interface for IAverageFunction.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C104E5-FB89-11D4-93C9-006008A7EED4")]
    public interface IAverageFunction
    {
        /// <summary>
        /// IAverageFunction exposes this single property with DispId 1. Reading or writing it
        /// dispatches straight to the function object.
        /// </summary>
        [DispId(1)]
        bool IncludeNulls
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [param: In()]
            set;
        }
    }

    /// <summary>
    /// COM interface for IAxes.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C10491-FB89-11D4-93C9-006008A7EED4")]
    public interface IAxes
    {
        /// <summary>
        /// Left, Right, Top, Bottom and Depth are all get-only IAxis wrappers, so callers configure
        /// each axis through the returned object rather than assigning one.
        /// </summary>
        [DispId(1)]
        TeeChart.IAxis Left
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(2)]
        TeeChart.IAxis Right
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(3)]
        TeeChart.IAxis Top
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        TeeChart.IAxis Bottom
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(4)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Visible carries DispId 10 between the axis getters numbered 1 to 5, again set by the
        /// type library rather than by position.
        /// </summary>
        [DispId(10)]
        bool Visible
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(10)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(10)]
            [param: In()]
            set;
        }

        [DispId(5)]
        TeeChart.IAxis Depth
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(5)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(6)]
        bool DrawAxesBeforeSeries
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(6)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(6)]
            [param: In()]
            set;
        }

        /// <summary>
        /// IsHorizontal is passed in only. The int result comes from the COM object, and the Custom
        /// indexer and CustomCount below are how callers reach custom axes.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddCustom([In()]bool IsHorizontal);

        /// <summary>
        /// IndexerName renames the indexer for metadata, so C# callers write axes[i] while other
        /// languages and late-bound callers see a property named Custom with DispId 8.
        /// </summary>
        [IndexerName("Custom")]
        [DispId(8)]
        TeeChart.IAxis this[[In()]int CustomAxisIndex]
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(8)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// CustomCount is read-only and reports the number of custom axes that the Custom indexer
        /// can be asked for.
        /// </summary>
        [DispId(9)]
        int CustomCount
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispId(9)]
            get;
        }

        /// <summary>
        /// RemoveCustom takes the same kind of index as the Custom indexer. It is marshaled in only
        /// and returns nothing.
        /// </summary>
        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void RemoveCustom([In()]int CustomAxisIndex);

        /// <summary>
        /// RemoveAllCustom takes no arguments and uses its own DispId 12, separate from the
        /// single-axis removal above.
        /// </summary>
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void RemoveAllCustom();
    }
}
