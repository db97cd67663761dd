/*
 * Declares the image bar series contract of a COM object for .NET callers, each member an
 * InternalCall that the runtime forwards to the native object. Most members are get/set properties
 * for bar layout, width, origin and styling, while BarBrush, BarPen and Gradient return COM
 * interface references. Image members take a file name marshaled as a BSTR for the native object
 * to load, and separate methods clear the image. Member order and DispIds must match the native
 * interface.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(0x1040), Guid("B6C1053B-FB89-11D4-93C9-006008A7EED4")]
    public interface IImageBarSeries : IBarSeries
    {
        [DispId(20)]
        EMultiBar MultiBar { [MethodImpl(MethodImplOptions.InternalCall), DispId(20)] get; [DispId(20), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x15)]
        bool AutoMarkPosition { [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x15)] set; }

        [DispId(0x16)]
        IBrush BarBrush { [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x17)]
        IPen BarPen { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x18)]
        EBarStyle BarStyle { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)] get; [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x19)]
        int BarWidthPercent { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x19)] get; [DispId(0x19), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x1a)]
        bool Dark3D { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)] set; }

        [DispId(0x1b)]
        int OffsetPercent { [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x1c)]
        bool SideMargins { [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x1d)]
        bool UseOrigin { [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1d)] set; }

        [DispId(30)]
        double Origin { [MethodImpl(MethodImplOptions.InternalCall), DispId(30)] get; [DispId(30), MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Takes a value index and returns an int computed on the native side; [In] marks the
        /// argument as passed in only.
        /// </summary>
        [DispId(0x1f), MethodImpl(MethodImplOptions.InternalCall)]
        int GetOriginPos([In] int SomeValueIndex);
        [DispId(0x20)]
        bool AutoBarSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x20)] get; [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// BarImageLoad has no result, so the only failure a caller can see is an error HRESULT
        /// from the native call, which interop throws as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x21)]
        void BarImageLoad([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x22)]
        void BarImageClear();
        [DispId(0x2d)]
        IGradient Gradient { [DispId(0x2d), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        int StackGroup { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] set; }

        [DispId(0x6f)]
        int ConePercent { [DispId(0x6f), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6f)] set; }

        [DispId(40)]
        int BarWidth { [DispId(40), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(40)] set; }

        /// <summary>
        /// LoadImage returns a bool converted by interop from the native result, unlike the void
        /// BarImageLoad above.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        bool LoadImage([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void ClearImage();
        [DispId(4)]
        bool ImageTiled { [DispId(4), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] set; }
    }
}
