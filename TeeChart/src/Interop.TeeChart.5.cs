/*
 * Declares managed views of COM automation interfaces for chart fonts, circle labels, circular
 * series, an image tool, page and grid navigators, and a data grid with its column, row and
 * click-event interfaces. The runtime implements every member. A call on a cast COM object goes
 * through the vtable slot fixed by declaration order, except on the dispatch-only
 * IChartGridEvents, which is reached through IDispatch by DispId. Callers reach nested objects by
 * walking returned interfaces, such as ICircleLabels.Font yielding an IChartFont, or
 * IChartGrid.Cols() and Rows() yielding the collection interfaces. Strings cross as BSTR, colors
 * as OLE_COLOR and untyped values as VARIANT.
 */
namespace TeeChart
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// IChartFont
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104EB-FB89-11D4-93C9-006008A7EED4")]
    public interface IChartFont
    {

        /// <summary>
        /// Face name marshaled as a BSTR in both directions, so the marshaler allocates and frees
        /// the native string around each get or set, and a null managed string crosses as a null
        /// BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        string Name
        {
            // The BSTR returned by the COM object is converted to a managed string, and the
            // marshaler releases the native copy.
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // In marks the value as input only: the string is passed into the call and nothing is
            // copied back into the managed argument.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int Size
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Bold, Italic, Underline and Strikethrough (DispIds 3 to 6) are independent get/set
        /// pairs, so applying several styles takes one COM call per flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool Bold
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(4)]
        bool Italic
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(5)]
        bool Underline
        {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(6)]
        bool Strikethrough
        {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Declared as short, so only values from -32768 to 32767 can be passed. Its DispId 8 is
        /// lower than Color's 9, while Height, with DispId 7, is declared later.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        short Charset
        {
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// ComAliasName types this uint as an OLE_COLOR. Its low three bytes hold red, green and
        /// blue starting from the least significant byte, so pure red is 0x000000FF and pure blue
        /// is 0x00FF0000.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint Color
        {
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Declared after Color although its DispId 7 is lower. In this dual interface, early-bound
        /// calls use the vtable slot given by declaration order, while late-bound callers use the
        /// DispId. Moving this block would therefore send early-bound calls to a different member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        int Height
        {
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Only a getter is declared, so assigning PixelsPerInch through this interface does not
        /// compile.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        int PixelsPerInch
        {
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// IChartGridEvents_OnClickEventHandler
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IChartGridEvents_OnClickEventHandler();
    
    /// <summary>
    /// IChartGridNavigator
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("9A52F188-2664-4615-B199-B9AA9AD22861")]
    public interface IChartGridNavigator
    {

        /// <summary>
        /// Sole member of a navigator interface flagged FHidden. That flag hides the interface from
        /// type-library browsers but does not stop calls from managed code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EnableButtons();
    }
    
    /// <summary>
    /// IChartImageTool
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("235FB755-F8ED-11D4-93C8-006008A7EED4")]
    public interface IChartImageTool : ICustomToolSeries
    {

        /// <summary>
        /// UnmanagedType.Struct marshals this object as a VARIANT. The setter accepts any value the
        /// runtime can wrap in a VARIANT, such as a number, string or COM interface, and the getter
        /// unwraps whatever VARIANT the COM object returns into the matching managed type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        object Series
        {
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            set;
        }
        
        /// <summary>
        /// The file name crosses as a BSTR. If the COM call returns a failing HRESULT, the runtime
        /// turns it into a managed exception, such as a COMException, at this call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ImageLoad(
                    [System.Runtime.InteropServices.In()]
                    [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
                    string FileName);
        
        /// <summary>
        /// ImageLoad and ImageClear carry DispIds 1 and 2, but their declaration order, after
        /// Series, fixes their vtable slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ImageClear();
    }
    
    /// <summary>
    /// IChartPageNavigator
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("32268BD8-C0D1-473D-A13C-65AB4A58397B")]
    public interface IChartPageNavigator : ITeeLinked
    {

        /// <summary>
        /// -552 is the standard OLE DISPID_ABOUTBOX, the dispatch ID containers use to show a
        /// control's about box. IChartGrid.AboutBox uses the same value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// Uses DispId 2 here but 3 on IChartGridNavigator, because each interface numbers its own
        /// members. A late-bound caller must therefore use the ID of the interface it actually
        /// holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EnableButtons();
    }
    
    /// <summary>
    /// ICircleLabels
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C1050C-FB89-11D4-93C9-006008A7EED4")]
    public interface ICircleLabels
    {

        [System.Runtime.InteropServices.DispIdAttribute(1)]
        bool Visible
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Read-only, so a caller cannot assign a new font object. To change label text it fetches
        /// the IChartFont and sets its members, for example labels.Font.Size = 10, which is two COM
        /// calls: one to get Font and one to set Size.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        IChartFont Font
        {
            // UnmanagedType.Interface returns a COM interface pointer that the runtime wraps so it
            // can be used as IChartFont.
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool Rotated
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Marshaled as a BSTR, like IChartFont.Name. No length or content rule is declared for it
        /// here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        string DegreeSymbol
        {
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
    }
    
    /// <summary>
    /// ICircledSeries
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104C3-FB89-11D4-93C9-006008A7EED4")]
    public interface ICircledSeries
    {

        /// <summary>
        /// XRadius and YRadius are read-write. XCenter, YCenter, CircleWidth and CircleHeight have
        /// getters only, so those values can be read but not assigned through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int XRadius
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int YRadius
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// The getter-only blocks from DispId 4 to 7 are still vtable entries, so their place in
        /// the declaration order matters as much as that of the read-write ones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int XCenter
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(5)]
        int YCenter
        {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int CircleWidth
        {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(7)]
        int CircleHeight
        {
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Uses the same OLE_COLOR encoding as IChartFont.Color. For example, 0x0000FF00 is pure
        /// green.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint CircleBackColor
        {
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(9)]
        bool Circled
        {
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(10)]
        int RotationAngle
        {
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The three doubles are passed by value and a TeePoint2D is returned by value. The radii
        /// are supplied per call as AXRadius and AYRadius, separately from the XRadius and YRadius
        /// properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        TeePoint2D AngleToPoint(
                    [System.Runtime.InteropServices.In()]
                    double Angle, 
                    [System.Runtime.InteropServices.In()]
                    double AXRadius, 
                    [System.Runtime.InteropServices.In()]
                    double AYRadius);
        
        /// <summary>
        /// Coordinates are ints, so a point held as doubles must be converted before it is passed.
        /// A C# (int) cast truncates toward zero, so 120.6 becomes 120 and -3.7 becomes -3.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        double PointToAngle(
                    [System.Runtime.InteropServices.In()]
                    int XCoord, 
                    [System.Runtime.InteropServices.In()]
                    int YCoord);
    }
    
    /// <summary>
    /// IChartGrid
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("FD15F1C9-69D8-4FAE-9A96-DD2E0B88DDD4")]
    public interface IChartGrid : ITeeLinked
    {

        /// <summary>
        /// Same DispId -552 as IChartPageNavigator.AboutBox, but this slot belongs to the
        /// IChartGrid vtable and is bound separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RecalcDimensions();

        /// <summary>
        /// Cols and Rows are methods, not properties, so callers write grid.Cols().Count or
        /// grid.Rows()[i]. Each result comes back as a COM interface pointer, marshaled with
        /// UnmanagedType.Interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IChartGridCols Cols();

        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IChartGridRows Rows();

        /// <summary>
        /// Chart and ChartLink declare only setters, so the value cannot be read back through this
        /// interface, and code that needs it later must hold its own reference. GridLink, at DispId
        /// 9, is the opposite case and is get-only.
        /// </summary>
        [DispId(44)]
        TChart Chart { [DispId(44)] [param: In()] set; }
        [DispId(1)]
        int ChartLink { [DispId(1)] [param: In()] set; }
        [DispId(2)]
        int Col { [DispId(2)] get; [DispId(2)] [param: In()] set; }
        /// <summary>
        /// Get-only, so the column count can be read here but changed only through whatever the COM
        /// object does internally.
        /// </summary>
        [DispId(3)]
        int ColCount { [DispId(3)] get; }
        [DispId(5)]
        bool EditorMode { [DispId(5)] get; [DispId(5)] [param: In()] set; }
        /// <summary>
        /// GridHeight and GridWidth are read-only values supplied by the COM object.
        /// </summary>
        [DispId(6)]
        int GridHeight { [DispId(6)] get; }
        [DispId(7)]
        int GridWidth { [DispId(7)] get; }
        [DispId(8)]
        int LeftCol { [DispId(8)] get; [DispId(8)] [param: In()] set; }
        [DispId(9)]
        int GridLink { [DispId(9)] get; }
        [DispId(11)]
        bool ShowLabels { [DispId(11)] get; [DispId(11)] [param: In()] set; }
        [DispId(12)]
        bool ShowColors { [DispId(12)] get; [DispId(12)] [param: In()] set; }
        [DispId(13)]
        bool ShowFields { [DispId(13)] get; [DispId(13)] [param: In()] set; }
        /// <summary>
        /// A parameterized property is written here as two explicit methods sharing DispId 4. C#
        /// callers therefore use set_Colwidths(i, value) and get_Colwidths(i) instead of an
        /// indexer. The setter is declared first, and that order fixes the two vtable slots.
        /// </summary>
        [DispId(4)]
        void set_Colwidths([In()] int Index, [In()] int Value);
        [DispId(4)]
        int get_Colwidths([In()] int Index);
    }
    
    /// <summary>
    /// IChartGridCols
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("8BFBFAF7-2FAB-4F28-9C7B-08A2D1F157AE")]
    public interface IChartGridCols
    {

        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int Col
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Read-only count supplied by the COM object. No range check on indexes is declared here,
        /// so out-of-range handling is left to the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int Count
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// IndexerName exposes this indexer as a property named Widths to reflection and other .NET
        /// languages, while C# writes cols[i]. Both accessors pass Index to DispId 4, so cols[1] =
        /// 50 becomes a property put on DispId 4 with Index 1 and value 50.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("Widths")]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int this[
                [System.Runtime.InteropServices.In()]
                int Index] 
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// IChartGridRows
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("5253CEBF-921C-4B2A-80D8-C23BE8908900")]
    public interface IChartGridRows
    {

        /// <summary>
        /// DispIds on this interface (14, 18, 1) do not follow declaration order. Early binding
        /// uses the order and late binding uses the IDs, so both must be kept as they are.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        int Row
        {
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(18)]
        int Count
        {
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Exposed to other .NET languages as a property named Heights and to C# as rows[i]. Both
        /// get and set go through DispId 1 with the row index as argument.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("Heights")]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int this[
                [System.Runtime.InteropServices.In()]
                int Index] 
        {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// IChartGridEvents
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("74687F85-2744-11D5-9411-006008A7EED4")]
    public interface IChartGridEvents
    {

        /// <summary>
        /// IChartGridEvents is declared InterfaceIsIDispatch, so calls to OnClick travel through
        /// IDispatch::Invoke with DispId 1 and no arguments. A receiver is matched by that DispId,
        /// not by name or vtable slot. The signature matches IChartGridEvents_OnClickEventHandler,
        /// which also takes no parameters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnClick();
    }
}
