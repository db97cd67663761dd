/*
 * Declares the dual COM interface for a 3D bar series, extending IBarSeries with bar layout,
 * styling, origin, stacking and image settings. Most options are read-write properties with one
 * DispId per getter/setter pair. BarBrush, BarPen, Gradient and OffsetValues are getter-only and
 * return interface pointers that the caller works through. AddBar passes a point's coordinates,
 * offset, label and colour in a single call and returns an int.
 */
using System;
using System.Runtime.InteropServices;

namespace TeeChart
{
    /// <summary>
    /// DispIds here start at 20 but also include 1, 2, 3, 40, 45 and 111, so they are not
    /// sequential. Late-bound callers depend on each number exactly as declared.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
    [Guid("b6c1053c-fb89-11d4-93c9-006008a7eed4")]
    public interface IBar3DSeries : IBarSeries
    {
        [DispId(20)]
        EMultiBar MultiBar
        {
            [DispId(20)]
            get;
            [DispId(20)]
            [param: In]
            set;
        }

        [DispId(21)]
        bool AutoMarkPosition
        {
            [DispId(21)]
            get;
            [DispId(21)]
            [param: In]
            set;
        }

        /// <summary>
        /// BarBrush and BarPen have no setters; styling is changed through the returned IBrush and
        /// IPen objects.
        /// </summary>
        [DispId(22)]
        IBrush BarBrush
        {
            [DispId(22)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(23)]
        IPen BarPen
        {
            [DispId(23)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(24)]
        EBarStyle BarStyle
        {
            [DispId(24)]
            get;
            [DispId(24)]
            [param: In]
            set;
        }

        [DispId(25)]
        int BarWidthPercent
        {
            [DispId(25)]
            get;
            [DispId(25)]
            [param: In]
            set;
        }

        [DispId(26)]
        bool Dark3D
        {
            [DispId(26)]
            get;
            [DispId(26)]
            [param: In]
            set;
        }

        [DispId(27)]
        int OffsetPercent
        {
            [DispId(27)]
            get;
            [DispId(27)]
            [param: In]
            set;
        }

        [DispId(28)]
        bool SideMargins
        {
            [DispId(28)]
            get;
            [DispId(28)]
            [param: In]
            set;
        }

        [DispId(29)]
        bool UseOrigin
        {
            [DispId(29)]
            get;
            [DispId(29)]
            [param: In]
            set;
        }

        [DispId(30)]
        double Origin
        {
            [DispId(30)]
            get;
            [DispId(30)]
            [param: In]
            set;
        }

        [DispId(31)]
        int GetOriginPos([In] int SomeValueIndex);

        [DispId(32)]
        bool AutoBarSize
        {
            [DispId(32)]
            get;
            [DispId(32)]
            [param: In]
            set;
        }

        /// <summary>
        /// BarImageLoad sends the file name as a BSTR, and BarImageClear takes no arguments.
        /// </summary>
        [DispId(33)]
        void BarImageLoad([In, MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(34)]
        void BarImageClear();

        [DispId(45)]
        IGradient Gradient
        {
            [DispId(45)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(2)]
        int StackGroup
        {
            [DispId(2)]
            get;
            [DispId(2)]
            [param: In]
            set;
        }

        [DispId(111)]
        int ConePercent
        {
            [DispId(111)]
            get;
            [DispId(111)]
            [param: In]
            set;
        }

        [DispId(40)]
        int BarWidth
        {
            [DispId(40)]
            get;
            [DispId(40)]
            [param: In]
            set;
        }

        /// <summary>
        /// AColor is a uint aliased to stdole.OLE_COLOR, a 32-bit colour laid out as 0x00BBGGRR;
        /// for example, pure red is 0x000000FF. ALabel crosses as a BSTR, and the three doubles
        /// pass by value.
        /// </summary>
        [DispId(1)]
        int AddBar(
            [In] double AX,
            [In] double AY,
            [In] double AOffset,
            [In, MarshalAs(UnmanagedType.BStr)] string ALabel,
            [In, ComAliasName("stdole.OLE_COLOR")] uint AColor);

        /// <summary>
        /// OffsetValues has only a getter, so offsets are read and changed through the returned
        /// IValueList.
        /// </summary>
        [DispId(3)]
        IValueList OffsetValues
        {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
}
