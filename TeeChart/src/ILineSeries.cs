/*
 * Declares the COM contract that .NET code uses to read and set the line-drawing options of a
 * series hosted by an unmanaged server. ComImport with the Guid binds it to the existing COM type,
 * and TypeLibType 4160 combines the dual and dispatchable flags, so calls go through vtable slots
 * or through IDispatch by DispId. Member order fixes the vtable slots, and each DispId must match
 * the server, so reordering or renumbering members misroutes calls.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C104C1-FB89-11D4-93C9-006008A7EED4")]
    public interface ILineSeries : TeeChart.ICustomSeries {
        /// <summary>
        /// Read-only: the object comes back as a COM interface pointer, so callers change its
        /// settings through that object rather than by replacing it.
        /// </summary>
        [DispId(1)]
        TeeChart.IPointer Pointer {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(2)]
        bool Stairs {
            [DispId(2)]
            get;
            [DispId(2)]
            [param: In()]
            set;
        }

        [DispId(3)]
        bool InvertedStairs {
            [DispId(3)]
            get;
            [DispId(3)]
            [param: In()]
            set;
        }

        [DispId(4)]
        TeeChart.IPen LinePen {
            [DispId(4)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(5)]
        TeeChart.EBrushStyle LineBrush {
            [DispId(5)]
            get;
            [DispId(5)]
            [param: In()]
            set;
        }

        [DispId(6)]
        bool ClickableLine {
            [DispId(6)]
            get;
            [DispId(6)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The getter and setter share DispId 76, and [In] on the setter marshals the value one
        /// way, into the server.
        /// </summary>
        [DispId(76)]
        int LineHeight {
            [DispId(76)]
            get;
            [DispId(76)]
            [param: In()]
            set;
        }

        [DispId(73)]
        bool Dark3D {
            [DispId(73)]
            get;
            [DispId(73)]
            [param: In()]
            set;
        }

        [DispId(9)]
        TeeChart.IBrush Brush {
            [DispId(9)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(81)]
        bool ColorEachLine {
            [DispId(81)]
            get;
            [DispId(81)]
            [param: In()]
            set;
        }

        [DispId(7)]
        TeeChart.IPen Outline {
            [DispId(7)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(82)]
        int Transparency {
            [DispId(82)]
            get;
            [DispId(82)]
            [param: In()]
            set;
        }

        [DispId(8)]
        TeeChart.ECustomSeriesStack Stacked {
            [DispId(8)]
            get;
            [DispId(8)]
            [param: In()]
            set;
        }
    }
}
