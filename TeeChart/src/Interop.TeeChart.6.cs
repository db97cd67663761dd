/*
 * Declares managed views of COM interfaces from the TeeChart type library, so .NET code can drive
 * series marks, series tools, a moving-average function and several export formats through
 * runtime-callable wrappers. No member has a managed body: each is marked InternalCall, so the
 * runtime forwards every call to the COM object behind the wrapper. It turns a failing HRESULT
 * into an exception and hands back the [out, retval] slot as the return value. Vtable calls match
 * members to the server by declaration order, and IDispatch calls match them by DispId, so neither
 * may be reordered or renumbered on its own. Sub-objects such as fonts, pens and brushes come back
 * as interface pointers, and the export interfaces write to a named file or return a VARIANT.
 */
namespace TeeChart
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Casting a wrapper to IMarks makes the runtime QueryInterface for exactly this GUID, and the
    /// cast throws InvalidCastException if the object does not answer it. TypeLibType 4160 is
    /// 0x1040, which is TypeLibTypeFlags.FDual (0x40) plus FDispatchable (0x1000), so the interface
    /// may be called through its vtable or through IDispatch.
    /// </summary>
    [ComImport()]
    [GuidAttribute("B6C104AE-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IMarks : ITeeCustomShape
    {

        /// <summary>
        /// OLE_COLOR travels as a 32-bit unsigned value laid out as 0x00BBGGRR, so pure red is
        /// 0x000000FF and pure blue is 0x00FF0000. A high byte of 0x80 marks a system color index
        /// instead of an RGB triple. The managed side does no conversion from System.Drawing.Color,
        /// so callers must pack the value themselves.
        /// </summary>
        [DispId(108)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            // ComAliasName only records the type library alias in metadata; the getter still
            // returns a plain uint.
            [return: ComAliasName("stdole.OLE_COLOR")]
            [DispId(108)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // [In] marshals the value one way, from caller to server; nothing the server does to
            // it flows back.
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            [DispId(108)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Only a getter is declared, so managed code cannot swap the font object. It reads the
        /// returned interface and changes settings through ITeeFont's own members.
        /// </summary>
        [DispId(104)]
        ITeeFont Font
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(104)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [DispId(101)]
        IGradient Gradient
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(101)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// No range is checked on this side; any int reaches the server unchanged, and any
        /// rejection arrives as an exception from the failing HRESULT.
        /// </summary>
        [DispId(1012)]
        int ShadowSize
        {
            [DispId(1012)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1012)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(102)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint ShadowColor
        {
            [return: ComAliasName("stdole.OLE_COLOR")]
            [DispId(102)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            [DispId(102)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// In COM interop a bool defaults to VARIANT_BOOL, so true crosses as -1 (0xFFFF) and false
        /// as 0.
        /// </summary>
        [DispId(1013)]
        bool Transparent
        {
            [DispId(1013)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1013)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// An enum crosses as its underlying integer, so a value cast from an int that is not a
        /// defined EChartObjectShapeStyle member is still passed through unchanged.
        /// </summary>
        [DispId(103)]
        EChartObjectShapeStyle ShapeStyle
        {
            [DispId(103)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(103)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Transparency is an int with its own DispId, 126, separate from the bool Transparent at
        /// 1013; setting one here does not touch the other.
        /// </summary>
        [DispId(126)]
        int Transparency
        {
            [DispId(126)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(126)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only, and each access is a separate call into the COM server, so code that reads it
        /// many times should keep the result in a local.
        /// </summary>
        [DispId(133)]
        TeeRect ShapeBounds
        {
            [DispId(133)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [DispId(313)]
        EPanelBevel Bevel
        {
            [DispId(313)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(313)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(314)]
        int BevelWidth
        {
            [DispId(314)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(314)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Arrow, Frame and the other pen and brush properties return interfaces, not values.
        /// Changes go through the returned IPen rather than through a setter here.
        /// </summary>
        [DispId(3)]
        IPen Arrow
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [DispId(4)]
        int ArrowLength
        {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// BackColor (DispId 5) and Color (DispId 108) are distinct properties with the same
        /// OLE_COLOR packing; neither setter writes the other.
        /// </summary>
        [DispId(5)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BackColor
        {
            [return: ComAliasName("stdole.OLE_COLOR")]
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(6)]
        bool Clip
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(8)]
        IPen Frame
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Style uses the same EMarkStyle enum and the same DispId 2 as IMarksTipTool.Style.
        /// DispIds only have to be unique within one interface.
        /// </summary>
        [DispId(2)]
        EMarkStyle Style
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(1)]
        bool Visible
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Returns the positions collection as an interface pointer; its contents are managed
        /// through ISeriesMarksPositions.
        /// </summary>
        [DispId(10)]
        ISeriesMarksPositions Positions
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Both coordinates are passed by value. The int result is the [out, retval] of the COM
        /// method, and a failing HRESULT throws instead of returning.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Clicked([In()] int X, [In()] int Y);

        [DispId(112)]
        int ZPosition
        {
            [DispId(112)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(112)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(7)]
        int Angle
        {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(9)]
        int DrawEvery
        {
            [DispId(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(13)]
        bool Multiline
        {
            [DispId(13)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(13)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Takes no arguments and returns nothing to managed code; any failure from the server
        /// surfaces as an exception.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetPositions();
    }

    /// <summary>
    /// Same GUID and TypeLibType rules as IMarks. It derives from ICustomToolSeries, so a wrapper
    /// cast to this type also answers that interface's members.
    /// </summary>
    [ComImport()]
    [GuidAttribute("235FB753-F8ED-11D4-93C8-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IMarksTipTool : ICustomToolSeries
    {

        /// <summary>
        /// MarshalAs Struct makes the object cross as a VARIANT. The value set must be one the
        /// default VARIANT marshaler can convert, such as a number, string or COM object; otherwise
        /// the set throws before reaching the server.
        /// </summary>
        [DispId(14)]
        object Series
        {
            [return: MarshalAs(UnmanagedType.Struct)]
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.Struct)]
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(1)]
        EMarkToolMouseAction MouseAction
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(2)]
        EMarkStyle Style
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Delay is a plain int with no unit or range enforced on the managed side.
        /// </summary>
        [DispId(3)]
        int Delay
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

    }

    /// <summary>
    /// The three export interfaces here share DispIds 11 to 14 for Width, Height, SaveToFile and
    /// SaveToStream; only this one adds Enhanced, at DispId 1.
    /// </summary>
    [ComImport()]
    [GuidAttribute("235FB74D-F8ED-11D4-93C8-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IMetafileExport : IExportFormat
    {

        [DispId(11)]
        int Width
        {
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(12)]
        int Height
        {
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// The file name is marshaled as a BSTR, so a null string arrives as a null BSTR; the path
        /// is resolved by the COM server, not by .NET.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// The result is converted from a VARIANT to whatever managed type matches its variant
        /// type, so callers must inspect or cast the returned object before using it.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SaveToStream();

        /// <summary>
        /// Declared after SaveToStream but numbered DispId 1: vtable calls follow declaration order
        /// and IDispatch calls follow DispId, so the two orders differ here by design of the type
        /// library.
        /// </summary>
        [DispId(1)]
        bool Enhanced
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }

    /// <summary>
    /// Has no base interface, unlike the export and tool interfaces, so only Weighted is reachable
    /// through a cast to this type.
    /// </summary>
    [ComImport()]
    [GuidAttribute("B6C104EA-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IMovingAvgFunction
    {

        [DispId(1)]
        bool Weighted
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

    }

    /// <summary>
    /// Also has no base interface. Unlike the image exports, it takes an IncludeData flag on each
    /// save instead of holding size properties.
    /// </summary>
    [ComImport()]
    [GuidAttribute("AC690ACD-0730-11D5-93E3-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface INativeExport
    {

        /// <summary>
        /// IncludeData crosses as a VARIANT_BOOL, -1 for true and 0 for false, alongside the BSTR
        /// file name.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool IncludeData);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SaveToStream([In()] bool IncludeData);
    }

    /// <summary>
    /// Shares the ICustomToolSeries base and the DispId 14 VARIANT Series property with
    /// IMarksTipTool, so code that sets Series can treat both tools alike.
    /// </summary>
    [ComImport()]
    [GuidAttribute("2EB35E28-80CF-4F35-9B6B-427E2AC1BFA6")]
    [TypeLibType(((short)(4160)))]
    public interface INearestTool : ICustomToolSeries
    {

        [DispId(14)]
        object Series
        {
            [return: MarshalAs(UnmanagedType.Struct)]
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.Struct)]
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(2)]
        IBrush Brush
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [DispId(3)]
        bool DrawLine
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(4)]
        bool FullRepaint
        {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(5)]
        IPen Pen
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [DispId(7)]
        int Size
        {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(8)]
        ENearestToolStyle Style
        {
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Point has DispId 1 but sits last in the declaration, so its vtable slot comes after
        /// Style while its dispatch id is the lowest in the interface.
        /// </summary>
        [DispId(1)]
        int Point
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }

    /// <summary>
    /// Same member shape and DispIds as IMetafileExport without Enhanced. Width and Height are
    /// plain ints with no checks before the save calls.
    /// </summary>
    [ComImport()]
    [GuidAttribute("235FB74B-F8ED-11D4-93C8-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IPCXExport : IExportFormat
    {

        [DispId(11)]
        int Width
        {
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(12)]
        int Height
        {
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SaveToStream();
    }

    /// <summary>
    /// Follows the export pattern of DispIds 11 to 14 and adds CompressionLevel at DispId 1.
    /// </summary>
    [ComImport()]
    [GuidAttribute("235FB744-F8ED-11D4-93C8-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface IPNGExport : IExportFormat
    {

        [DispId(11)]
        int Width
        {
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(12)]
        int Height
        {
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SaveToStream();

        /// <summary>
        /// CompressionLevel is passed straight through as an int; any limits on it are applied only
        /// by the COM server.
        /// </summary>
        [DispId(1)]
        int CompressionLevel
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In()]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
}
