/*
 * Declares, for .NET callers, the horizontal box-plot series contract of a COM object. Every
 * property accessor and method is marked InternalCall, so none has a managed body and the runtime
 * forwards each call through COM interop to the native object. Getters typed IPointer or IPen hand
 * back COM interface references, while the double, int and bool properties pass plain values.
 * Because the interface is ComImport, member order must match the native interface layout and each
 * DispId must match the native dispatch ID used by late-bound calls.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the interface ID the native object answers to; if they differ, casting a
    /// COM object to this interface fails.
    /// </summary>
    [Guid("CB0CE331-76CB-449C-9BE7-FB69C03C3439"), TypeLibType(0x1040)]
    [ComImport]
    public interface IHorizBoxPlotSeries : ICustomBoxSeries
    {
        /// <summary>
        /// Only a getter is declared, so callers work through the returned interface reference
        /// rather than assigning a new one.
        /// </summary>
        [DispId(1)]
        IPointer Pointer { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        bool Dark3D { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] set; }

        [DispId(13)]
        IPointer ExtrOut { [MethodImpl(MethodImplOptions.InternalCall), DispId(13)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(14)]
        IPen MedianPen { [MethodImpl(MethodImplOptions.InternalCall), DispId(14)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(15)]
        IPointer MildOut { [MethodImpl(MethodImplOptions.InternalCall), DispId(15)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x10)]
        double Position { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)] set; }

        [DispId(0x11)]
        double WhiskerLength { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)] set; }

        [DispId(0x12)]
        IPen WhiskerPen { [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x13)]
        IPointer Box { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// UseCustomValues and the statistics after it, from Median through AdjacentPoint3, are
        /// each settable on their own, with DispIds running in sequence from 20 to 0x1d.
        /// </summary>
        [DispId(20)]
        bool UseCustomValues { [MethodImpl(MethodImplOptions.InternalCall), DispId(20)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(20)] set; }

        [DispId(0x15)]
        double Median { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x15)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x15)] set; }

        [DispId(0x16)]
        double Quartile1 { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)] set; }

        [DispId(0x17)]
        double Quartile3 { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)] set; }

        [DispId(0x18)]
        double InnerFence1 { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)] set; }

        [DispId(0x19)]
        double InnerFence3 { [DispId(0x19), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x19), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x1a)]
        double OuterFence1 { [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x1b)]
        double OuterFence3 { [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1b)] set; }

        /// <summary>
        /// AdjacentPoint1 and AdjacentPoint3 are int, unlike the double-valued median, quartiles
        /// and fences above.
        /// </summary>
        [DispId(0x1c)]
        int AdjacentPoint1 { [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)] set; }

        [DispId(0x1d)]
        int AdjacentPoint3 { [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// MaxYValue and MinYValue are methods rather than properties, so late-bound callers invoke
        /// them as method calls on DispId 9 and 10.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        double MaxYValue();
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        double MinYValue();
    }
}
