/*
 * Declares early-bound COM interop views of a box plot series, a brush, a bubble series and a
 * calendar cell. Managed code uses them to read and write properties and to call methods on
 * objects that live in the COM server. No member has a managed body: each accessor and method is
 * marked InternalCall, so the runtime forwards the call to the COM object. Several getters return
 * other interfaces such as IPointer, IPen, IGradient or ITeeFont, so typical use reads a
 * sub-object first and then sets its properties.
 */
namespace TeeChart
{
    /// <summary>
    /// ComImport tells the runtime the type is defined in COM and identified by the Guid.
    /// TypeLibType 4160 combines the FDual and FDispatchable flags, so the interface can be called
    /// through its vtable and also through IDispatch. Casting a COM object to this interface issues
    /// QueryInterface for that Guid and throws InvalidCastException if the object does not support
    /// it.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImportAttribute,
        System.Runtime.InteropServices.TypeLibTypeAttribute((short)4160),
        System.Runtime.InteropServices.GuidAttribute("2E375632-A81D-400A-9369-F609B6B914AC")
    ]
    public interface IBoxPlotSeries : TeeChart.ICustomBoxSeries
    {
        /// <summary>
        /// The runtime builds the vtable from the members in the order they are declared here.
        /// Inserting, removing or reordering members shifts every later slot and sends early-bound
        /// calls to the wrong native function; the DispId values matter only for late-bound calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IPointer Pointer
        {
            // The getter carries the same DispId as its property, because COM tells a property get
            // from a property put by the invoke kind, not by a separate id. MarshalAs Interface
            // hands back the native interface pointer inside a runtime callable wrapper typed as
            // IPointer.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// A read-write property takes two consecutive vtable slots, the getter first and then the
        /// setter, matching the order of the accessors below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Dark3D
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            // [In] marks the value as passed one way into the COM object. In a COM interface a
            // bool crosses as a VARIANT_BOOL by default, so true arrives as -1 and false as 0.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// The DispId jumps from 2 to 13 here. Late-bound callers look members up by these ids, so
        /// each one must match the server's type library, wherever the member sits in this list.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        TeeChart.IPointer ExtrOut
        {
            // There is only a getter, so the pointer object cannot be replaced through this
            // interface. Callers change its properties instead.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(13)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// This is a read-only pen sub-object, handled the same way as the IPointer members: fetch
        /// it, then set properties on the returned object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        TeeChart.IPen MedianPen
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(14)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(15)]
        TeeChart.IPointer MildOut
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(15)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// A double crosses COM as an 8-byte floating value with no conversion. This declaration
        /// places no bound on it, so any limits that apply belong to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        double Position
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(16)]
            get;
            // The setter passes the double by value and returns once the COM call completes. A
            // failing HRESULT from the server surfaces in managed code as a COMException, because
            // the signature does not preserve the HRESULT.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(16)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(17)]
        double WhiskerLength
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(17)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(17)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// WhiskerPen is another getter-only IPen. Its DispId of 18 sits between WhiskerLength at
        /// 17 and Box at 19, which keeps the ids in the same order as the declarations in this
        /// stretch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        TeeChart.IPen WhiskerPen
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(18)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Box returns an IPointer like ExtrOut and MildOut, so the same pointer interface serves
        /// three separate sub-objects, each under its own DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        TeeChart.IPointer Box
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(19)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// UseCustomValues is a read-write flag declared just before the Median, quartile, fence
        /// and adjacent-point properties. Nothing in this interface ties the flag to those values;
        /// any effect it has on them comes from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        bool UseCustomValues
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(20)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(20)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Median, Quartile1 and Quartile3 are independent read-write doubles. Setting one does
        /// not, as far as this interface goes, change the others.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        double Median
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(21)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(21)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(22)]
        double Quartile1
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(22)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(22)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(23)]
        double Quartile3
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(23)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(23)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// The fences come in pairs numbered 1 and 3, mirroring Quartile1 and Quartile3. Each fence
        /// is its own read-write double, with DispIds running from 24 to 27.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        double InnerFence1
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(24)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(24)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(25)]
        double InnerFence3
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(25)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(25)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(26)]
        double OuterFence1
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(26)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(26)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(27)]
        double OuterFence3
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(27)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(27)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Unlike the fences, the adjacent-point properties are typed as 32-bit int rather than
        /// double, so fractional values cannot be stored through them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        int AdjacentPoint1
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(28)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(28)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(29)]
        int AdjacentPoint3
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(29)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(29)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// MaxXValue and MinXValue are declared as methods rather than properties. Each takes no
        /// arguments, returns a double and occupies a single vtable slot after AdjacentPoint3's
        /// getter and setter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(9)]
        double MaxXValue();
        /// <summary>
        /// DispId 10 is lower than the property ids above, yet the member comes last. Its vtable
        /// slot follows this declaration order; the DispId only governs late-bound lookup.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(10)]
        double MinXValue();
    }

    /// <summary>
    /// This interface names no base interface here, so after the standard IUnknown and IDispatch
    /// slots of a dual interface, its vtable begins with Color.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImportAttribute,
        System.Runtime.InteropServices.TypeLibTypeAttribute((short)4160),
        System.Runtime.InteropServices.GuidAttribute("B6C1048D-FB89-11D4-93C9-006008A7EED4")
    ]
    public interface IBrush
    {
        /// <summary>
        /// Color is a uint under the stdole.OLE_COLOR alias. The low three bytes hold red, green
        /// and blue as 0x00BBGGRR, so pure red is 0x000000FF and pure blue is 0x00FF0000. A high
        /// byte of 0x80 instead selects a system color by the index in the low bytes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1)]
            [return:
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1)]
            [param:
                System.Runtime.InteropServices.In,
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// The EBrushStyle value crosses as its underlying integer. A number cast to the enum that
        /// names no defined member is passed through as is, because the enum declaration itself
        /// doesn't limit it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TeeChart.EBrushStyle Style
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// FileName is marshaled as a BSTR, a length-prefixed wide string that the marshaler
        /// allocates for the call and frees after it. A null string arrives at the server as a null
        /// BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(14)]
        void LoadImage([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// The handle is taken as a plain 32-bit int passed by value, with no marshaling beyond
        /// copying the number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(16)]
        void AssignImage([System.Runtime.InteropServices.In] int ImageHandle);
        /// <summary>
        /// ClearImage is declared after LoadImage and AssignImage although its DispId of 4 is
        /// lower. The vtable follows this declaration order, not the DispIds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(4)]
        void ClearImage();
    }

    /// <summary>
    /// IBubbleSeries derives from IPointSeries and redeclares Pointer and Dark3D with the same
    /// DispIds, 1 and 2, that IBoxPlotSeries uses. The two interfaces are unrelated in this code,
    /// so a series object exposes only whichever of them it answers QueryInterface for.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImportAttribute,
        System.Runtime.InteropServices.TypeLibTypeAttribute((short)4160),
        System.Runtime.InteropServices.GuidAttribute("B6C104C5-FB89-11D4-93C9-006008A7EED4")
    ]
    public interface IBubbleSeries : TeeChart.IPointSeries
    {
        /// <summary>
        /// This Pointer has the same name, type and DispId as the one in IBoxPlotSeries, but it is
        /// a separate member with its own vtable slot in this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IPointer Pointer
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Dark3D
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(2)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// RadiusValues returns an IValueList through a getter only, so the list is edited through
        /// IValueList rather than replaced.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        TeeChart.IValueList RadiusValues
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(30)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Squared is a read-write bool that crosses as a VARIANT_BOOL, like Dark3D.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        bool Squared
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(31)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(31)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// AddBubble takes x, y and radius as doubles, a label marshaled as a BSTR, and, in the
        /// parameter named Value, a color typed by the OLE_COLOR alias; for example, 0x0000FF00 is
        /// pure green. All five arguments are [In], and the int result comes back directly, because
        /// failures are raised as exceptions instead of being returned as an HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(32)]
        int AddBubble([System.Runtime.InteropServices.In] double AX, [System.Runtime.InteropServices.In] double AY, [System.Runtime.InteropServices.In] double ARadius, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AXLabel, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint Value);
    }

    /// <summary>
    /// ICalendarCell is a shape-style view derived from ITeeCustomShape. Its DispIds are in the
    /// hundreds and above 1000, alongside the small id 4 for Visible, and since each property is
    /// declared here, its vtable slot comes from its position in this list.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImportAttribute,
        System.Runtime.InteropServices.TypeLibTypeAttribute((short)4160),
        System.Runtime.InteropServices.GuidAttribute("E517CB25-1C48-11D5-9400-006008A7EED4")
    ]
    public interface ICalendarCell : TeeChart.ITeeCustomShape
    {
        /// <summary>
        /// Color uses the same OLE_COLOR encoding as IBrush.Color but sits under DispId 108.
        /// DispIds are scoped to each interface, so one id can mean different members on different
        /// interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(108)]
            [return:
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(108)]
            [param:
                System.Runtime.InteropServices.In,
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Font is read-only, returning the ITeeFont sub-object to configure; it cannot be swapped
        /// for another font object through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        TeeChart.ITeeFont Font
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(104)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Gradient is a getter-only IGradient, so gradient settings are changed on the returned
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        TeeChart.IGradient Gradient
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(101)]
            [return:
                System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// ShadowSize is a 32-bit int with DispId 1012, which sits in the same thousand-range block
        /// as Transparent's 1013.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1012)]
        int ShadowSize
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1012)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1012)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// ShadowColor is an OLE_COLOR uint like Color. A system-color value with high byte 0x80
        /// passes through unchanged, since the alias only names the type and performs no
        /// conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint ShadowColor
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(102)]
            [return:
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(102)]
            [param:
                System.Runtime.InteropServices.In,
                System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Transparent is a bool, while Transparency further down is an int with a separate DispId.
        /// This interface treats them as two independent properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1013)]
        bool Transparent
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1013)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(1013)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// The EChartObjectShapeStyle value crosses as its underlying integer, in the same way as
        /// IBrush.Style.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        TeeChart.EChartObjectShapeStyle ShapeStyle
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(103)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(103)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(126)]
        int Transparency
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(126)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(126)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// ShapeBounds is read-only and returns a TeeRect; with no setter, the bounds cannot be
        /// assigned through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(133)]
        TeeChart.TeeRect ShapeBounds
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(133)]
            get;
        }

        /// <summary>
        /// Bevel is an EPanelBevel enum, read-write, while its width is a separate int property
        /// under the next DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(313)]
        TeeChart.EPanelBevel Bevel
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(313)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(313)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        [System.Runtime.InteropServices.DispIdAttribute(314)]
        int BevelWidth
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(314)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(314)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Visible is declared last with DispId 4. As with ClearImage, its position in the list,
        /// not its id, decides its vtable slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        bool Visible
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(4)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispIdAttribute(4)]
            [param:
                System.Runtime.InteropServices.In]
            set;
        }

    }

}
