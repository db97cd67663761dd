/*
 * Exposes the settings of a dual COM function object: two period values that are read and set by
 * DispId, and two result series.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("B86AE373-50DC-4AE9-8872-8E3F9FC21A4E")]
    public interface IMACDFunction {
        [DispId(1)]
        double Period2 {
            [DispId(1)]
            get;
            [DispId(1)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Getter only: each series arrives as a COM interface pointer and is configured through
        /// that object.
        /// </summary>
        [DispId(2)]
        TeeChart.ISeries MACDExp {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(3)]
        TeeChart.ISeries Histogram {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        int Period3 {
            [DispId(4)]
            get;
            [DispId(4)]
            [param: In()]
            set;
        }
    }
}
