/*
 * Declares the managed side of a COM charting type library: three ComImport interfaces whose
 * members run in an unmanaged object, and enums whose integer values cross that boundary. No
 * member has a managed body. Each accessor and method is InternalCall, so a call on an interface
 * reference obtained from the COM object goes through that object's vtable, or through IDispatch
 * using the member's DispId. Properties that return interfaces (series, pens, brushes, gradients)
 * let callers reach related objects without creating them in managed code. Enums keep their
 * type-library GUIDs and numeric values, because only the number is passed.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport plus the GUID make this the IID the runtime asks the COM object for when a
    /// reference is cast to this interface. 4160 is TypeLibTypeFlags.FDual (64) plus FDispatchable
    /// (4096), so the interface can be called through its vtable or late-bound through IDispatch.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("3752717C-15C0-4C15-9532-C9C371388028")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface IADXFunction {
        /// <summary>
        /// Read-only: with no set accessor there is no setter slot, so managed code can only fetch
        /// the series. DispId 1 on the property and its getter is the id late-bound callers pass to
        /// IDispatch::Invoke.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.ISeries DMDown {
            // MarshalAs Interface wraps the returned COM interface pointer in a runtime callable
            // wrapper typed as ISeries.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Vtable slots follow declaration order, so this getter sits right after DMDown's.
        /// Swapping the two declarations would send each early-bound call to the other's slot,
        /// while late-bound calls by DispId would still match.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TeeChart.ISeries DMUp {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }

    /// <summary>
    /// Dual and dispatchable like IADXFunction (4160), with its own IID. The DispIds declared here
    /// start at 2; they come from the type library and need not start at 1.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("E517CB29-1C48-11D5-9400-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface IAnnotationTool {

        /// <summary>
        /// An enum-typed property: the value is passed as the enum's underlying int, so any int
        /// cast to EAnnotationPosition is passed unchanged. The get and set accessors share DispId
        /// 2.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TeeChart.EAnnotationPosition Position {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            // In() marks the new value as input only, so nothing is copied back after the call
            // returns.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// With only a getter, the shape cannot be replaced. It can be changed only through the
        /// ITeeShapePanel object that the getter returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        TeeChart.ITeeShapePanel Shape {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Marshaled as a BSTR in both directions. On get, the runtime turns the returned BSTR into
        /// a managed string and frees it. On set, it allocates a BSTR for the duration of the call,
        /// and a null string becomes a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        string Text {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter carries the same DispId 4 as the getter but takes its own vtable slot,
            // directly after the getter's.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
    }

    /// <summary>
    /// Extends ICustomSeries and is dual and dispatchable (4160). DispIds here range from 1 to 23
    /// plus 73, 76, 81 and 82. They are not declared in id order: LineHeight (76) and Dark3D (73)
    /// come between ClickableLine (6) and Brush (9). Early-bound calls use declaration order and
    /// late-bound calls use the ids, so neither the order nor the ids can be changed without
    /// breaking one path.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("B6C104BF-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    public interface IAreaSeries : ICustomSeries {

        /// <summary>
        /// Read-only interface property: callers change the returned IPointer in place rather than
        /// assigning a new one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IPointer Pointer {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// As a COM interop interface member, bool is marshaled by default as VARIANT_BOOL. In that
        /// form true is -1 and false is 0 on the unmanaged side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Stairs {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// A separate bool with its own DispId 3. Setting it does not change Stairs from the
        /// managed side; any link between the two exists only in the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool InvertedStairs {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// One of three IPen properties on this interface, along with Outline (7) and AreaPen (21).
        /// Each has its own DispId and slot, so each returns the pen object belonging to that
        /// property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        TeeChart.IPen LinePen {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Holds an EBrushStyle value, not a brush object. Contrast Brush (DispId 9), which returns
        /// an IBrush interface whose members are changed in place.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        TeeChart.EBrushStyle LineBrush {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Read/write bool under DispId 6; its getter and setter take two consecutive vtable slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        bool ClickableLine {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Plain int with no checks in this declaration, so any value, including negative or zero,
        /// is handed to the COM object as given.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        int LineHeight {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(76)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(76)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// DispId 73 is declared after 76, showing that the ids here do not follow declaration
        /// order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        bool Dark3D {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(73)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(73)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Read-only IBrush property: there is no setter, so changes go through the returned
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        TeeChart.IBrush Brush {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Read/write bool under DispId 81; marshaled as VARIANT_BOOL like the other bool
        /// properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        bool ColorEachLine {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(81)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(81)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Second IPen property (DispId 7), separate from LinePen and AreaPen.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        TeeChart.IPen Outline {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// An int passed straight through, like LineHeight; this declaration sets no range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        int Transparency {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(82)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(82)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// A second EBrushStyle property (DispId 20), independent of LineBrush (5). Each keeps its
        /// own value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        TeeChart.EBrushStyle AreaBrush {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Third IPen property (DispId 21), read-only like the other two.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        TeeChart.IPen AreaPen {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Takes EMultiArea values 0, 1 or 2 as declared later in this file. Any other int cast to
        /// EMultiArea is still passed unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        TeeChart.EMultiArea MultiArea {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// The only method here. It takes an int index and returns an int. Without PreserveSig, the
        /// runtime treats the returned int as the call's retval and throws a failing HRESULT as an
        /// exception instead of returning it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        int GetOriginPos([System.Runtime.InteropServices.In()] int AValueIndex);

        /// <summary>
        /// Read/write bool under DispId 8, declared apart from YOrigin (10); each has its own
        /// slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        bool UseYOrigin {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// A double is passed by value as an 8-byte floating-point number; NaN and infinities cross
        /// unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        double YOrigin {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }

        /// <summary>
        /// Read-only IGradient property under DispId 12. It is the last declared member, so its
        /// getter takes the final vtable slot of this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        TeeChart.IGradient Gradient {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }

    /// <summary>
    /// Twenty-five members numbered 0 through 24 in declaration order, with no gaps. Only the
    /// number crosses COM, so renumbering any member would change which function the unmanaged side
    /// receives. The GUID gives the enum its type-library identity and has no effect on the values.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9800-FBBF-11D4-93CA-006008A7EED4")]
    public enum EFunctionType {
        tfCopy = 0,

        tfAdd = 1,

        tfSubtract = 2,

        tfMultiply = 3,

        tfDivide = 4,

        tfAverage = 5,

        tfHigh = 6,

        tfLow = 7,

        tfMovavg = 8,

        tfExpavg = 9,

        tfMomentum = 10,

        tfCurveFit = 11,

        tfRSI = 12,

        tfTrend = 13,

        tfStdDeviation = 14,

        tfCumulative = 15,

        tfCount = 16,

        tfExpTrend = 17,

        tfExpMovAvg = 18,

        tfMomentumDiv = 19,

        tfRMS = 20,

        tfMACD = 21,

        tfStochastic = 22,

        tfBollinger = 23,

        tfADX = 24,
    }

    /// <summary>
    /// Nine consecutive values, 0 through 8.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("235FB74A-F8ED-11D4-93C8-006008A7EED4")]
    public enum EGIFColorReduction {
        rmNone = 0,

        rmWindows20 = 1,

        rmWindows256 = 2,

        rmWindowsGray = 3,

        rmMonochrome = 4,

        rmGrayScale = 5,

        rmNetscape = 6,

        rmQuantize = 7,

        rmQuantize256 = 8,
    }

    /// <summary>
    /// Two members; gcLZW takes the default value 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("235FB748-F8ED-11D4-93C8-006008A7EED4")]
    public enum EGIFCompression {
        gcLZW = 0,

        gcRLE = 1,
    }

    /// <summary>
    /// Seven consecutive values, 0 through 6, with dmNearest as 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("235FB749-F8ED-11D4-93C8-006008A7EED4")]
    public enum EGIFDitherMode {
        dmNearest = 0,

        dmFloydSteinberg = 1,

        dmStucki = 2,

        dmSierra = 3,

        dmJaJuNI = 4,

        dmSteveArche = 5,

        dmBurkes = 6,
    }

    /// <summary>
    /// Only the first four members carry TypeLibVar(1), the TypeLibVarFlags.FReadOnly flag.
    /// gdFromCenter, gdFromTopLeft and gdFromBottomLeft carry no flag. The flag is type-library
    /// metadata and does not change any value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97F0-FBBF-11D4-93CA-006008A7EED4")]
    public enum EGradientDirection {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        gdTopBottom = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        gdBottomTop = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        gdLeftRight = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        gdRightLeft = 3,

        gdFromCenter = 4,

        gdFromTopLeft = 5,

        gdFromBottomLeft = 6,
    }

    /// <summary>
    /// Only aTopAxis and aBottomAxis carry the FReadOnly TypeLibVar flag; the four values run 0
    /// through 3.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97F2-FBBF-11D4-93CA-006008A7EED4")]
    public enum EHorizontalAxis {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        aTopAxis = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        aBottomAxis = 1,

        aBothHorizAxis = 2,

        aCustomHorizAxis = 3,
    }

    /// <summary>
    /// Two members, 0 and 1.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97FE-FBBF-11D4-93CA-006008A7EED4")]
    public enum EJPEGPerformance {
        jpegBestQuality = 0,

        jpegBestSpeed = 1,
    }

    /// <summary>
    /// Four consecutive values, 0 through 3, none flagged.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97FA-FBBF-11D4-93CA-006008A7EED4")]
    public enum ELegendAlignment {
        laLeft = 0,

        laRight = 1,

        laTop = 2,

        laBottom = 3,
    }

    /// <summary>
    /// lsAuto is 0, so a zero-initialized ELegendStyle field reads as lsAuto.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97ED-FBBF-11D4-93CA-006008A7EED4")]
    public enum ELegendStyle {
        lsAuto = 0,

        lsSeries = 1,

        lsValues = 2,

        lsLastValues = 3,
    }

    /// <summary>
    /// Two members, 0 and 1.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("4E43F7D6-8F5B-469C-9465-BF79693084B1")]
    public enum ELegendSymbolPosition {
        spLeft = 0,

        spRight = 1,
    }

    /// <summary>
    /// Two members; lcsPercent is the zero value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A2465C64-83E3-4664-A015-F275B1EFF1F8")]
    public enum ELegendSymbolSize {
        lcsPercent = 0,

        lcsPixels = 1,
    }

    /// <summary>
    /// Ten values, 0 through 9. The first six (ltsPlain through ltsXValue) carry the FReadOnly
    /// TypeLibVar flag; ltsValue through ltsXAndPercent do not.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97FB-FBBF-11D4-93CA-006008A7EED4")]
    public enum ELegendTextStyle {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsPlain = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsLeftValue = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsRightValue = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsLeftPercent = 3,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsRightPercent = 4,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ltsXValue = 5,

        ltsValue = 6,

        ltsPercent = 7,

        ltsXAndValue = 8,

        ltsXAndPercent = 9,
    }

    /// <summary>
    /// Ten values, 0 through 9. All but smsXY carry TypeLibVar(1).
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97F7-FBBF-11D4-93CA-006008A7EED4")]
    public enum EMarkStyle {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsValue = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsPercent = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsLabel = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsLabelPercent = 3,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsLabelValue = 4,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsLegend = 5,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsPercentTotal = 6,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsLabelPercentTotal = 7,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        smsXValue = 8,

        smsXY = 9,
    }

    /// <summary>
    /// Two members; mtmMove is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("235FB757-F8ED-11D4-93C8-006008A7EED4")]
    public enum EMarkToolMouseAction {
        mtmMove = 0,

        mtmClick = 1,
    }

    /// <summary>
    /// Values are 1, 2 and 4 with no member for 0, so default(EMouseButton) has no name and prints
    /// as "0". Each value occupies its own bit.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97EE-FBBF-11D4-93CA-006008A7EED4")]
    public enum EMouseButton {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        mbLeft = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        mbRight = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        mbMiddle = 4,
    }

    /// <summary>
    /// All three members carry the FReadOnly TypeLibVar flag. This is the type of
    /// IAreaSeries.MultiArea.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97F4-FBBF-11D4-93CA-006008A7EED4")]
    public enum EMultiArea {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        maNone = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        maStacked = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        maStacked100 = 2,
    }

    /// <summary>
    /// Five values, 0 through 4; mbNone is the zero value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97F5-FBBF-11D4-93CA-006008A7EED4")]
    public enum EMultiBar {
        mbNone = 0,

        mbSide = 1,

        mbStacked = 2,

        mbStacked100 = 3,

        mbSideAll = 4,
    }

    /// <summary>
    /// Four values, 0 through 3; hsNone is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("7A4E5B6E-ADFC-4795-8F12-94B006CE7E48")]
    public enum ENearestToolStyle {
        hsNone = 0,

        hsCircle = 1,

        hsRectangle = 2,

        hsDiamond = 3,
    }

    /// <summary>
    /// Two members; psPale is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2A37A079-EDEE-11D4-93AD-006008A7EED4")]
    public enum EPaletteStyle {
        psPale = 0,

        psStrong = 1,
    }

    /// <summary>
    /// Three values; bvNone is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B97E9-FBBF-11D4-93CA-006008A7EED4")]
    public enum EPanelBevel {
        bvNone = 0,

        bvLowered = 1,

        bvRaised = 2,
    }

    /// <summary>
    /// Three values; esRound, not esFlat, is the zero value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("C1D7B309-34F6-467D-AA01-FB8443333F8B")]
    public enum EPenEndStyle {
        esRound = 0,

        esSquare = 1,

        esFlat = 2,
    }

    /// <summary>
    /// Three values; poNone is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9811-FBBF-11D4-93CA-006008A7EED4")]
    public enum EPieOtherStyle {
        poNone = 0,

        poBelowPercent = 1,

        poBelowValue = 2,
    }

    /// <summary>
    /// The number in a member name is not its value. For example, pf24bit is 6 and pf1bit is 1,
    /// counting up from pfDevice at 0. Code that needs a bit depth must map names explicitly rather
    /// than use the enum's value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("235FB751-F8ED-11D4-93C8-006008A7EED4")]
    public enum EPixelFormat {
        pfDevice = 0,

        pf1bit = 1,

        pf4bit = 2,

        pf8bit = 3,

        pf15bit = 4,

        pf16bit = 5,

        pf24bit = 6,

        pf32bit = 7,
    }

    /// <summary>
    /// Nine consecutive values, 0 through 8.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9808-FBBF-11D4-93CA-006008A7EED4")]
    public enum EPointerStyle {
        psRectangle = 0,

        psCircle = 1,

        psTriangle = 2,

        psDownTriangle = 3,

        psCross = 4,

        psDiagCross = 5,

        psStar = 6,

        psDiamond = 7,

        psSmallDot = 8,
    }

    /// <summary>
    /// Both members carry the FReadOnly TypeLibVar flag; poPortrait is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9807-FBBF-11D4-93CA-006008A7EED4")]
    public enum EPrinterOrientation {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        poPortrait = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        poLandscape = 1,
    }

    /// <summary>
    /// Two members; rsiOpenClose is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BAD4C5C8-91BA-4D00-B2CD-E10841951CA5")]
    public enum ERSIStyle {
        rsiOpenClose = 0,

        rsiClose = 1,
    }

    /// <summary>
    /// Forty members numbered 0 through 39 in declaration order with no gaps. Each value is sent
    /// across COM as a plain int.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9806-FBBF-11D4-93CA-006008A7EED4")]
    public enum ESeriesClass {
        scLine = 0,

        scBar = 1,

        scHorizBar = 2,

        scArea = 3,

        scPoint = 4,

        scPie = 5,

        scFastLine = 6,

        scShape = 7,

        scGantt = 8,

        scBubble = 9,

        scArrow = 10,

        scCandle = 11,

        scPolar = 12,

        scSurface = 13,

        scVolume = 14,

        scErrorBar = 15,

        scBezier = 16,

        scContour = 17,

        scError = 18,

        scPoint3D = 19,

        scRadar = 20,

        scClock = 21,

        scWindRose = 22,

        scBar3D = 23,

        scImageBar = 24,

        scDonut = 25,

        scTriSurface = 26,

        scBox = 27,

        scHorizBox = 28,

        scHistogram = 29,

        scColorGrid = 30,

        scBarJoin = 31,

        scHighLow = 32,

        scWaterfall = 33,

        scSmith = 34,

        scPyramid = 35,

        scMap = 36,

        scHorizLine = 37,

        scFunnel = 38,

        scCalendar = 39,
    }

    /// <summary>
    /// Fourteen values, 0 through 13. Only the first eight (chasRectangle through chasDiamond)
    /// carry the FReadOnly TypeLibVar flag.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9805-FBBF-11D4-93CA-006008A7EED4")]
    public enum EShapeStyle {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasRectangle = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasCircle = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasVertLine = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasHorizLine = 3,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasTriangle = 4,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasInvertTriangle = 5,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasLine = 6,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        chasDiamond = 7,

        chasCube = 8,

        chasCross = 9,

        chasDiagCross = 10,

        chasStar = 11,

        chasPyramid = 12,

        chasInvertPyramid = 13,
    }

    /// <summary>
    /// xysPixels and xysAxis carry the FReadOnly TypeLibVar flag; xysAxisOrigin (2) does not.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9801-FBBF-11D4-93CA-006008A7EED4")]
    public enum EShapeXYStyle {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        xysPixels = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        xysAxis = 1,

        xysAxisOrigin = 2,
    }

    /// <summary>
    /// Values 1, 2 and 4 sit in separate bits, and ssNone is 0 even though it is declared last. The
    /// enum has no FlagsAttribute, so a combined value such as 5 (1 + 4) has no name and prints as
    /// "5". Testing with &amp; against each member finds the set bits; == against a single member
    /// does not.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B980D-FBBF-11D4-93CA-006008A7EED4")]
    public enum EShiftState {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ssShift = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ssAlt = 2,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        ssCtrl = 4,

        ssNone = 0,
    }

    /// <summary>
    /// Two members; stJpeg is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9816-FBBF-11D4-93CA-006008A7EED4")]
    public enum EStreamType {
        stJpeg = 0,

        stTeeTemplate = 1,
    }

    /// <summary>
    /// Twelve values, 0 through 11, with tcbNormal as 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B74B94D3-1923-11D5-93FC-006008A7EED4")]
    public enum ETeeCommanderControls {
        tcbNormal = 0,

        tcbSeparator = 1,

        tcbRotate = 2,

        tcbMove = 3,

        tcbZoom = 4,

        tcbDepth = 5,

        tcbEdit = 6,

        tcbPrintPreview = 7,

        tcbCopy = 8,

        tcbSave = 9,

        tcbLabel = 10,

        tcb3D = 11,
    }

    /// <summary>
    /// Seventeen values, 0 through 16, with epMain as 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9815-FBBF-11D4-93CA-006008A7EED4")]
    public enum ETeeEditorPage {
        epMain = 0,

        epGeneral = 1,

        epAxis = 2,

        epTitles = 3,

        epLegend = 4,

        epPanel = 5,

        epPaging = 6,

        epWalls = 7,

        epAspect = 8,

        epSeriesGeneral = 9,

        epSeriesMarks = 10,

        epAllSeries = 11,

        epSeriesData = 12,

        epExport = 13,

        epTools = 14,

        epPrintPreview = 15,

        epOpenGL = 16,
    }

    /// <summary>
    /// Three values; ppoDefault is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A01C725E-37F8-467D-961A-D7AC120381D9")]
    public enum ETeePreviewPanelOrientation {
        ppoDefault = 0,

        ppoPortrait = 1,

        ppoLandscape = 2,
    }

    /// <summary>
    /// Three values; vaTop is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A17B07B0-4D75-413D-A621-5C10AFED9F74")]
    public enum ETeeVertAlign {
        vaTop = 0,

        vaCenter = 1,

        vaBottom = 2,
    }

    /// <summary>
    /// Three values; tzdHorizontal is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("94763168-1618-48C8-8857-8743060507AF")]
    public enum ETeeZoomDirection {
        tzdHorizontal = 0,

        tzdVertical = 1,

        tzdBoth = 2,
    }

    /// <summary>
    /// All three members carry the FReadOnly TypeLibVar flag. Note that aCenter is 2 here, while
    /// ETitleAlignment.taCenter is also 2 but belongs to a separate enum type.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B980B-FBBF-11D4-93CA-006008A7EED4")]
    public enum ETextAlignment {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        aLeft = 0,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        aRight = 1,

        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        aCenter = 2,
    }

    /// <summary>
    /// Three values, 0 through 2, none flagged.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B980E-FBBF-11D4-93CA-006008A7EED4")]
    public enum ETitleAlignment {
        taLeftJustify = 0,

        taRightJustify = 1,

        taCenter = 2,
    }

    /// <summary>
    /// Twelve values, 0 through 11, with tcCursor as 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("9EDF27F6-10F1-42D1-84AA-71FF136D2DBA")]
    public enum EToolClass {
        tcCursor = 0,

        tcDragMarks = 1,

        tcAxisArrow = 2,

        tcDrawLine = 3,

        tcNearest = 4,

        tcColorband = 5,

        tcColorLine = 6,

        tcRotate = 7,

        tcMarksTip = 8,

        tcChartImage = 9,

        tcAnnotate = 10,

        tcPageNumber = 11,
    }

    /// <summary>
    /// Only cfPolynomial (0) carries the FReadOnly TypeLibVar flag.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9809-FBBF-11D4-93CA-006008A7EED4")]
    public enum ETypeFitting {
        [System.Runtime.InteropServices.TypeLibVarAttribute(((short)(1)))]
        cfPolynomial = 0,

        cfLogarithmic = 1,

        cfExponential = 2,
    }

    /// <summary>
    /// Three values; loNone is 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B9804-FBBF-11D4-93CA-006008A7EED4")]
    public enum EValueListOrder {
        loNone = 0,

        loAscending = 1,

        loDescending = 2,
    }

    /// <summary>
    /// Four values, 0 through 3. Unlike EHorizontalAxis, no member here carries a TypeLibVar flag.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3B2B980C-FBBF-11D4-93CA-006008A7EED4")]
    public enum EVerticalAxis {
        aLeftAxis = 0,

        aRightAxis = 1,

        aBothVertAxis = 2,

        aCustomVertAxis = 3,
    }
}
