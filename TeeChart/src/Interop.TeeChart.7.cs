/*
 * Declares the managed view of a native chart series COM object, so .NET code can drive a series
 * without any managed implementation. A caller obtains an ISeries reference from the COM object
 * model, and every member call is handed by the runtime to the native object, with each argument
 * and result converted by the MarshalAs and ComAliasName attributes shown. Some members return
 * further interop interfaces, such as the as* family, Marks, XValues, YValues and ValueLists,
 * which callers then navigate. No state lives on the managed side. Member declaration order
 * matters because it fixes vtable slot positions for early-bound calls.
 */
namespace TeeChart {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with this Guid makes the runtime treat the interface as an existing COM interface
    /// identified by that IID, with no managed body. TypeLibType 4160 is FDual (64) plus
    /// FDispatchable (4096), so members can be reached through the vtable in declaration order or
    /// through IDispatch by DispId. Because of that, inserting, removing or reordering members
    /// shifts vtable slots and breaks early-bound calls, even when every DispId stays the same.
    /// </summary>
    [ComImport()]
    [Guid("B6C104AC-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(4160)]
    public interface ISeries {
        /// <summary>
        /// The explicit VariantBool form passes true as VARIANT_TRUE (-1) and false as
        /// VARIANT_FALSE (0) in a 2-byte value, on both the getter result and the setter argument.
        /// The getter and setter share DispId 1, so late-bound callers see a single Active
        /// property.
        /// </summary>
        [DispId(1)]
        bool Active {[return: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(1)] get;[param: In()] [param: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(1)] set; }
        /// <summary>
        /// Each as* getter hands back whatever interface pointer the native object returns, wrapped
        /// as the declared interface type. A null pointer arrives as null. The managed side makes
        /// no type check before returning, so callers should test the result before using it.
        /// </summary>
        [DispId(2)]
        IAreaSeries asArea {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(2)] get; }
        [DispId(3)]
        IArrowSeries asArrow {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(3)] get; }
        [DispId(4)]
        IBarSeries asBar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(4)] get; }
        [DispId(5)]
        IBubbleSeries asBubble {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(5)] get; }
        [DispId(6)]
        ICandleSeries asCandle {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(6)] get; }
        [DispId(9)]
        IErrorBarSeries asErrorBar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(9)] get; }
        [DispId(10)]
        IFastLineSeries asFastLine {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(10)] get; }
        [DispId(11)]
        IGanttSeries asGantt {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(11)] get; }
        [DispId(12)]
        IHorizBarSeries asHorizBar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(12)] get; }
        [DispId(13)]
        ILineSeries asLine {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(13)] get; }
        [DispId(14)]
        IPieSeries asPie {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(14)] get; }
        [DispId(15)]
        IPointSeries asPoint {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(15)] get; }
        [DispId(16)]
        IPolarSeries asPolar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(16)] get; }
        [DispId(17)]
        IShapeSeries asShape {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(17)] get; }
        [DispId(18)]
        ISurfaceSeries asSurface {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(18)] get; }
        [DispId(19)]
        IVolumeSeries asVolume {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(19)] get; }

        /// <summary>
        /// ComAliasName only records the stdole.OLE_COLOR alias from the type library and converts
        /// nothing. The value crosses as a raw 32-bit unsigned integer in the standard
        /// OLE_COLOR/COLORREF layout 0x00BBGGRR. For example, pure red is 0x000000FF and pure blue
        /// is 0x00FF0000.
        /// </summary>
        [DispId(20)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint Color {[return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(20)] get;[param: In()] [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(20)] set; }
        [DispId(21)]
        bool ColorEachPoint {[return: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(21)] get;[param: In()] [param: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(21)] set; }
        /// <summary>
        /// Read-only 4-byte integer with no setter, so the value can only change through native
        /// calls such as Add, Delete, DeleteRange or Clear.
        /// </summary>
        [DispId(22)]
        int Count {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(22)] get; }
        [DispId(23)]
        short Cursor {[return: MarshalAs(UnmanagedType.I2)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(23)] get;[param: In()] [param: MarshalAs(UnmanagedType.I2)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(23)] set; }
        /// <summary>
        /// UnmanagedType.Struct marshals the object as a VARIANT, so any value the runtime can put
        /// in a VARIANT can be assigned, and a null reference goes across as VT_EMPTY. What the
        /// native side accepts is not checked here.
        /// </summary>
        [DispId(24)]
        object DataSource {[return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(24)] get;[param: In()] [param: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(24)] set; }
        [DispId(25)]
        int FirstValueIndex {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(25)] get; }
        [DispId(26)]
        ITeeFunction FunctionType {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(26)] get; }
        /// <summary>
        /// The enum crosses as its 4-byte underlying integer, so a value cast from an int outside
        /// the defined members is passed through unchanged.
        /// </summary>
        [DispId(27)]
        EHorizontalAxis HorizontalAxis {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(27)] get;[param: In()] [param: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(27)] set; }
        /// <summary>
        /// The managed string is converted to a BSTR on the way in and back to a managed string on
        /// the way out. A null reference passes as a null BSTR.
        /// </summary>
        [DispId(28)]
        string LabelsSource {[return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(28)] get;[param: In()] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(28)] set; }
        [DispId(29)]
        int LastValueIndex {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(29)] get; }
        [DispId(30)]
        IMarks Marks {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(30)] get; }
        [DispId(31)]
        string Name {[return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(31)] get;[param: In()] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(31)] set; }
        [DispId(33)]
        string PercentFormat {[return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(33)] get;[param: In()] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(33)] set; }

        /// <summary>
        /// IndexerName renames the indexer to PointColor in metadata, while C# callers still write
        /// series[i] to read or set one point's OLE_COLOR value. It uses DispId 34 for both get and
        /// set. This is the interface's only indexer, which is why the other per-index properties
        /// below are declared as explicit get_/set_ methods.
        /// </summary>
        [IndexerName("PointColor")]
        [DispId(34)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint this[[In()] int Index] {[return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(34)] get;[param: In()] [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(34)] set; }

        /// <summary>
        /// PointLabel is an indexed property that C# cannot declare as a second indexer, so it
        /// appears as a get_/set_ method pair sharing DispId 35. Late-bound callers therefore see
        /// one property named PointLabel. The getter must stay above the setter because each
        /// occupies its own vtable slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(35)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_PointLabel([In()] int Index);

        /// <summary>
        /// Setter half of PointLabel, taking the point index first and the new label second,
        /// matching the property-put convention in which the value comes last.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(35)]
        void set_PointLabel([In()] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        /// <summary>
        /// PointValue follows the same pattern as PointLabel: get_PointValue and set_PointValue
        /// share DispId 36 and exchange a point's value as an 8-byte double (R8) keyed by a 4-byte
        /// index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.R8)]
        double get_PointValue([In()] int Index);

        /// <summary>
        /// The order of the arguments, index then value, must match the native put signature, since
        /// parameters are passed by position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(36)]
        void set_PointValue([In()] int Index, [In()] [MarshalAs(UnmanagedType.R8)] double Value);
        /// <summary>
        /// Read-only enum returned as a 4-byte integer (I4).
        /// </summary>
        [DispId(37)]
        ESeriesClass SeriesType {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(37)] get; }
        /// <summary>
        /// Another VARIANT_BOOL read/write pair, marshaled the same way as Active.
        /// </summary>
        [DispId(38)]
        bool ShowInLegend {[return: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(38)] get;[param: In()] [param: MarshalAs(UnmanagedType.VariantBool)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(38)] set; }
        [DispId(39)]
        string Title {[return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(39)] get;[param: In()] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(39)] set; }
        [DispId(40)]
        string ValueFormat {[return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(40)] get;[param: In()] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(40)] set; }

        /// <summary>
        /// Only a getter is declared for DispId 41, so ValueMarkText is read-only from managed code
        /// and takes one 4-byte index argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(41)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ValueMarkText([In()] int ValueIndex);
        /// <summary>
        /// Vertical counterpart of HorizontalAxis, using its own enum type, also marshaled as I4.
        /// </summary>
        [DispId(42)]
        EVerticalAxis VerticalAxis {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(42)] get;[param: In()] [param: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(42)] set; }
        /// <summary>
        /// XValues and YValues each return an IValueList wrapper around the pointer the native
        /// object hands back. Only getters are declared, so the lists themselves cannot be replaced
        /// through this interface.
        /// </summary>
        [DispId(43)]
        IValueList XValues {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(43)] get; }
        [DispId(44)]
        IValueList YValues {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(44)] get; }
        /// <summary>
        /// Read-only 4-byte integer with no setter.
        /// </summary>
        [DispId(45)]
        int ZOrder {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(45)] get; }

        /// <summary>
        /// Takes a double value, a BSTR label and a raw OLE_COLOR value, and returns a 4-byte
        /// integer. Note that the parameter named Value is the color, not the numeric value, which
        /// is AValue.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(46)]
        [return: MarshalAs(UnmanagedType.I4)]
        int Add([In()] [MarshalAs(UnmanagedType.R8)] double AValue, [In()] [MarshalAs(UnmanagedType.BStr)] string ALabel, [In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint Value);

        /// <summary>
        /// Takes only a label string and returns a 4-byte integer, with no numeric or color
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(47)]
        [return: MarshalAs(UnmanagedType.I4)]
        int AddNull([In()] [MarshalAs(UnmanagedType.BStr)] string SomeLabel);

        /// <summary>
        /// Same shape as Add but with separate X and Y doubles ahead of the label and the OLE_COLOR
        /// value, which again is the parameter named Value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(48)]
        [return: MarshalAs(UnmanagedType.I4)]
        int AddXY([In()] [MarshalAs(UnmanagedType.R8)] double AX, [In()] [MarshalAs(UnmanagedType.R8)] double AY, [In()] [MarshalAs(UnmanagedType.BStr)] string ALabel, [In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint Value);

        /// <summary>
        /// The six Calc* methods each return a 4-byte integer. CalcXPos and CalcYPos take an
        /// integer index, while the *PosValue and *SizeValue variants take a double, so passing an
        /// index where a value is expected still compiles when it widens implicitly to double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(49)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcXPos([In()] [MarshalAs(UnmanagedType.I4)] int SomeValueIndex);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(50)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcXPosValue([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(51)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcXSizeValue([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(52)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcYPos([In()] [MarshalAs(UnmanagedType.I4)] int SomeValueIndex);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(53)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcYPosValue([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(54)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CalcYSizeValue([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        /// <summary>
        /// Takes no arguments and returns nothing, so any result is only visible through other
        /// members or native exceptions, which surface as COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(55)]
        void CheckDataSource();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(56)]
        void Clear();

        /// <summary>
        /// Takes two 4-byte integer coordinates, X first, and returns a 4-byte integer computed by
        /// the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(57)]
        [return: MarshalAs(UnmanagedType.I4)]
        int Clicked([In()] [MarshalAs(UnmanagedType.I4)] int XCoord, [In()] [MarshalAs(UnmanagedType.I4)] int YCoord);

        /// <summary>
        /// Removes by a single 4-byte index. For ranges, DeleteRange takes a start and a quantity
        /// instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(58)]
        void Delete([In()] [MarshalAs(UnmanagedType.I4)] int Index);

        /// <summary>
        /// The single argument is a 4-byte count passed straight through. No range check happens on
        /// the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(59)]
        void FillSampleValues([In()] [MarshalAs(UnmanagedType.I4)] int NumValues);

        /// <summary>
        /// Takes no arguments and returns a 4-byte integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.I4)]
        int GetMousePoint();

        /// <summary>
        /// Returns a VARIANT_BOOL converted to a managed bool: -1 becomes true and 0 becomes false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(61)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool IsNull([In()] [MarshalAs(UnmanagedType.I4)] int ValueIndex);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(62)]
        void RefreshSeries();

        /// <summary>
        /// The EFunctionType argument is marshaled as its 4-byte integer value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(63)]
        void SetFunction([In()] [MarshalAs(UnmanagedType.I4)] EFunctionType AFunction);

        /// <summary>
        /// Takes two 4-byte integer indexes, named a and b, passed in that order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(64)]
        void SwapValues([In()] [MarshalAs(UnmanagedType.I4)] int a, [In()] [MarshalAs(UnmanagedType.I4)] int b);

        /// <summary>
        /// Converts a 4-byte screen coordinate to an 8-byte double. YScreenToValue below has the
        /// same signature for the other axis.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(65)]
        [return: MarshalAs(UnmanagedType.R8)]
        double XScreenToValue([In()] [MarshalAs(UnmanagedType.I4)] int ScreenCoord);

        /// <summary>
        /// Takes a double and returns a BSTR converted to a managed string. YValueToText is the
        /// matching Y-axis form.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(66)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string XValueToText([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(67)]
        [return: MarshalAs(UnmanagedType.R8)]
        double YScreenToValue([In()] [MarshalAs(UnmanagedType.I4)] int ScreenCoord);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(68)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string YValueToText([In()] [MarshalAs(UnmanagedType.R8)] double SomeValue);

        /// <summary>
        /// asBezier carries DispId 7 yet is declared after DispId 68, because vtable order follows
        /// declaration order, not DispId order. Moving it up beside the other as* properties would
        /// shift every later slot.
        /// </summary>
        [DispId(7)]
        IBezierSeries asBezier {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(7)] get; }
        [DispId(8)]
        IContourSeries asContour {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(8)] get; }
        /// <summary>
        /// DispIds 69 to 71 resume after the method block. Their position here, not their number,
        /// fixes their vtable slots.
        /// </summary>
        [DispId(69)]
        IErrorSeries asError {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(69)] get; }
        [DispId(70)]
        IPoint3DSeries asPoint3D {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(70)] get; }
        [DispId(71)]
        IRadarSeries asRadar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(71)] get; }

        /// <summary>
        /// Like AddXY, but with no color argument. It takes X, Y and a label, and returns a 4-byte
        /// integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(72)]
        [return: MarshalAs(UnmanagedType.I4)]
        int AddNullXY([In()] [MarshalAs(UnmanagedType.R8)] double X, [In()] [MarshalAs(UnmanagedType.R8)] double Y, [In()] [MarshalAs(UnmanagedType.BStr)] string ALabel);

        /// <summary>
        /// Takes a 4-byte legend index and an ELegendTextStyle passed as I4, and returns the text
        /// as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(73)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string LegendString([In()] [MarshalAs(UnmanagedType.I4)] int LegendIndex, [In()] [MarshalAs(UnmanagedType.I4)] ELegendTextStyle LegendTextStyle);

        /// <summary>
        /// Returns an unconverted 32-bit OLE_COLOR value in the same 0x00BBGGRR layout as Color.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(74)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint LegendItemColor([In()] [MarshalAs(UnmanagedType.I4)] int LegendIndex);

        /// <summary>
        /// Takes no arguments and returns a 4-byte integer. LegendString, LegendItemColor and
        /// LegendToValueIndex each take a LegendIndex of the same integer type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(75)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CountLegendItems();

        /// <summary>
        /// Takes a legend index and returns a 4-byte integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(76)]
        [return: MarshalAs(UnmanagedType.I4)]
        int LegendToValueIndex([In()] [MarshalAs(UnmanagedType.I4)] int LegendIndex);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(77)]
        [return: MarshalAs(UnmanagedType.I4)]
        int VisibleCount();

        /// <summary>
        /// Takes a single 4-byte integer named SeriesIndex. DispId 79 precedes 32 and 78 in
        /// declaration order, which fixes its slot ahead of theirs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(79)]
        void AssignValues([In()] [MarshalAs(UnmanagedType.I4)] int SeriesIndex);
        /// <summary>
        /// HorizontalAxisCustom (DispId 32) and VerticalAxisCustom (DispId 78) are read/write
        /// 4-byte integers declared out of DispId order. They must stay at these positions for the
        /// vtable layout.
        /// </summary>
        [DispId(32)]
        int HorizontalAxisCustom {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(32)] get;[param: In()] [param: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(32)] set; }
        [DispId(78)]
        int VerticalAxisCustom {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(78)] get;[param: In()] [param: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(78)] set; }
        /// <summary>
        /// DispIds 80 to 83 continue the as* family, with the same null-on-null-pointer behavior as
        /// the earlier ones.
        /// </summary>
        [DispId(80)]
        IClockSeries asClock {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(80)] get; }
        [DispId(81)]
        IWindRoseSeries asWindRose {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(81)] get; }
        [DispId(82)]
        IBar3DSeries asBar3D {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(82)] get; }
        [DispId(83)]
        IImageBarSeries asImageBar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(83)] get; }

        /// <summary>
        /// A single VARIANT_BOOL argument chooses between the horizontal (true) and vertical
        /// (false) custom axis, going by the parameter name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(84)]
        void DisconnectAxisCustom([In()] [MarshalAs(UnmanagedType.VariantBool)] bool IsHorizontal);
        /// <summary>
        /// DispId 86 is declared before AddArray's DispId 85, so swapping these two declarations
        /// would swap their vtable slots.
        /// </summary>
        [DispId(86)]
        ITeePoint2D MouseValues {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(86)] get; }

        /// <summary>
        /// YArray and XArray each travel as a VARIANT, so a managed array assigned to either is
        /// marshaled as a SAFEARRAY inside that VARIANT. XArray is marked Optional, and callers can
        /// pass System.Type.Missing to leave it out. ArraySize is a separate 4-byte integer that
        /// the managed side does not check against the arrays' lengths.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(85)]
        void AddArray([In()] [MarshalAs(UnmanagedType.I4)] int ArraySize, [In()] [MarshalAs(UnmanagedType.Struct)] object YArray, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object XArray);
        /// <summary>
        /// Read/write 4-byte integer with a getter and setter sharing DispId 87.
        /// </summary>
        [DispId(87)]
        int Depth {[return: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(87)] get;[param: In()] [param: MarshalAs(UnmanagedType.I4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(87)] set; }
        /// <summary>
        /// More as* getters, DispIds 89 to 101. DispId 88 (asFunnel) is declared after them, again
        /// following vtable order rather than DispId order.
        /// </summary>
        [DispId(89)]
        IDonutSeries asDonut {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(89)] get; }
        [DispId(90)]
        ITriSurfaceSeries asTriSurface {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(90)] get; }
        [DispId(91)]
        IBoxPlotSeries asBoxPlot {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(91)] get; }
        [DispId(92)]
        IHorizBoxPlotSeries asHorizBoxPlot {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(92)] get; }
        [DispId(93)]
        IHistogramSeries asHistogram {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(93)] get; }
        [DispId(94)]
        IColorGridSeries asColorGrid {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(94)] get; }
        [DispId(95)]
        IHorizLineSeries asHorizLine {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(95)] get; }
        [DispId(96)]
        IBarJoinSeries asBarJoin {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(96)] get; }
        [DispId(97)]
        IHighLowSeries asHighLow {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(97)] get; }
        [DispId(98)]
        IWaterfallSeries asWaterfall {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(98)] get; }
        [DispId(99)]
        ISmithSeries asSmith {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(99)] get; }
        [DispId(100)]
        IPyramidSeries asPyramid {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(100)] get; }
        [DispId(101)]
        IMapSeries asMap {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(101)] get; }
        /// <summary>
        /// asFunnel sits here despite its lower DispId 88. Its declared position, not its number,
        /// decides its vtable slot.
        /// </summary>
        [DispId(88)]
        IFunnelSeries asFunnel {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(88)] get; }
        [DispId(102)]
        ICalendarSeries asCalendar {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(102)] get; }

        /// <summary>
        /// Takes a single VARIANT_BOOL argument and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(103)]
        void FreeDatasource([In()] [MarshalAs(UnmanagedType.VariantBool)] bool SurePrompt);
        /// <summary>
        /// The getter carries TypeLibFunc 64, which is FHidden, so type-library browsers hide it.
        /// It remains callable through both the vtable and DispId 104.
        /// </summary>
        [DispId(104)]
        int SeriesLink {[return: MarshalAs(UnmanagedType.I4)] [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(104)] get; }
        /// <summary>
        /// Unlike the other enum properties, this one has no MarshalAs, so the enum uses default
        /// marshaling as its 4-byte underlying integer.
        /// </summary>
        [DispId(105)]
        EDatasourceType DatasourceType {[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(105)] get;[param: In()] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(105)] set; }
        /// <summary>
        /// Returns an IValueLists wrapper. Like XValues and YValues, it is get-only.
        /// </summary>
        [DispId(106)]
        IValueLists ValueLists {[return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(106)] get; }

        /// <summary>
        /// Takes an 8-byte double and returns a VARIANT_BOOL converted to bool. Managed callers can
        /// also test the same value locally with double.IsNaN, without a cross-boundary call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool IsNan([In()] [MarshalAs(UnmanagedType.R8)] double Value);

        /// <summary>
        /// Takes a start index and a count, both 4-byte integers, in that order. For example,
        /// DeleteRange(2, 3) passes 2 then 3, unlike Delete's single index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(108)]
        void DeleteRange([In()] [MarshalAs(UnmanagedType.I4)] int Start, [In()] [MarshalAs(UnmanagedType.I4)] int Quantity);
    
    }
}
