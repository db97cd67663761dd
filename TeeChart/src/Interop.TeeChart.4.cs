/*
 * Declares two COM interfaces that managed code uses to call into the TeeChart ActiveX canvas and
 * its editor panel through runtime-callable wrappers. None of the members has a body, and each is
 * marked InternalCall, so the runtime forwards every call to the underlying COM object. A failing
 * HRESULT comes back to the caller as a managed exception rather than as a return value. ICanvas
 * groups integer-coordinate drawing calls, text measurement, clipping, 3D shapes and read-only
 * sub-objects that are themselves COM interfaces. The order in which members are declared fixes
 * the vtable slots used by early-bound calls, while each DispId names the member for calls made
 * through IDispatch.
 */
namespace TeeChart {
    
    
    /// <summary>
    /// The value combines TypeLibTypeFlags bits marking a dual, dispatchable interface, so callers
    /// can bind either through the vtable or by DispId through IDispatch.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C1048F-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface ICanvas {
        
        /// <summary>
        /// This is a read-only property with no setter, so a caller can change the brush only
        /// through whatever the returned IBrush itself exposes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IBrush Brush {
            // The accessor repeats the property's DispId, and the two ids must agree for IDispatch
            // binding.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// This follows the same read-only pattern as Brush and returns an IPen wrapper through
        /// DispId 2.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TeeChart.IPen Pen {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Only one point crosses the boundary here, unlike Line (DispId 44), which takes both end
        /// points.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineTo([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MoveTo([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y);
        
        /// <summary>
        /// The parameters run Left, Top, Right, Bottom, which is not the order Cube uses further
        /// down.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Rectangle([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom);
        
        /// <summary>
        /// Font follows the same read-only wrapper pattern as Brush and Pen.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        TeeChart.IChartFont Font {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The eight ints are four X/Y pairs passed in order. Because every parameter is an int,
        /// swapping two pairs still compiles but sends different points.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Arc([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2, [System.Runtime.InteropServices.In()] int X3, [System.Runtime.InteropServices.In()] int Y3, [System.Runtime.InteropServices.In()] int X4, [System.Runtime.InteropServices.In()] int Y4);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Ellipse([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2);
        
        /// <summary>
        /// The managed string is copied into a BSTR for the duration of the call, and a null string
        /// is sent as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TextOut([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// The int result is the COM method's return value. On failure, an exception is raised
        /// instead, so no sentinel value needs checking.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int TextHeight([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string SomeText);
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int TextWidth([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string SomeText);
        
        /// <summary>
        /// This uses the same Left, Top, Right, Bottom order as Rectangle.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClipRectangle([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom);
        
        /// <summary>
        /// It takes no arguments. Its DispId of 80 is the highest in the interface even though it
        /// is declared early, which shows that ids do not follow position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UnClipRectangle();
        
        /// <summary>
        /// RotDegree is an int, so only whole degrees can be passed here, whereas Pie3D takes its
        /// angles as doubles.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RotateLabel([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string St, [System.Runtime.InteropServices.In()] int RotDegree);
        
        /// <summary>
        /// For COM interfaces, bool is marshaled as VARIANT_BOOL by default, so the native values
        /// -1 and 0 arrive as true and false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsScreenHighColor();
        
        /// <summary>
        /// Each read of Top, Left, Width and Height is a separate call into the COM object, and
        /// nothing is cached on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        int Top {
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        int Left {
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// This is read-only, like Height below, and unrelated to the Width parameter of Frame3D.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        int Width {
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        int Height {
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The enum travels as its underlying integer value. Casting an arbitrary integer to
        /// ECanvasBackMode compiles, but it may name no value the type library defines.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        TeeChart.ECanvasBackMode BackMode {
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // The setter shares DispId 16 with the getter. IDispatch tells them apart by the
            // property-get or property-put invoke kind, not by id.
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The OLE_COLOR alias only records the type library's type name, and the value crosses as
        /// a plain 32-bit unsigned integer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint BackColor {
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            get;
            // The ComAliasName on the value parameter mirrors the getter's, so both accessors
            // describe the same OLE_COLOR type.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// This is read-only: callers can query it but not change it through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        bool SupportsFullRotation {
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// This can be both read and written, and both accessors use DispId 19.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        bool UseBuffer {
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Angles are doubles, while the centre, radii and Z range are ints. The two trailing bools
        /// cross as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Pie3D([System.Runtime.InteropServices.In()] int XCenter, [System.Runtime.InteropServices.In()] int YCenter, [System.Runtime.InteropServices.In()] int XRadius, [System.Runtime.InteropServices.In()] int YRadius, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1, [System.Runtime.InteropServices.In()] double StartAngle, [System.Runtime.InteropServices.In()] double EndAngle, [System.Runtime.InteropServices.In()] bool DarkSides, [System.Runtime.InteropServices.In()] bool DrawSides);
        
        /// <summary>
        /// Both end points share the single Z argument, so this call cannot express a line that
        /// changes depth.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineWithZ([System.Runtime.InteropServices.In()] int X0, [System.Runtime.InteropServices.In()] int Y0, [System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// This is the 3D counterpart of MoveTo, with Z added as the third argument.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MoveTo3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// This is the 3D counterpart of LineTo: it still passes one point, now with a Z value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineTo3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// It takes two X/Y points and two Z values, where PlaneWithZ takes four points and a
        /// single Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Plane3D([System.Runtime.InteropServices.In()] int X0, [System.Runtime.InteropServices.In()] int Y0, [System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1);
        
        /// <summary>
        /// X and Y are fixed, and only Z differs between the two depth arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ZLine3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1);
        
        /// <summary>
        /// Z is inserted between Y and the string, so the argument order is X, Y, Z, St, RotDegree.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RotateLabel3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string St, [System.Runtime.InteropServices.In()] int RotDegree);
        
        /// <summary>
        /// This is a read-write enum passed as its integer value, with both accessors on DispId 28.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        TeeChart.ECanvasTextAlign TextAlign {
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// It takes one X with Top and Bottom, plus a single Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void VertLine3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// It mirrors VertLine3D, taking Left and Right with one Y and one Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HorizLine3D([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// The orientation flag comes first, then the rectangle in Left, Top, Right, Bottom order,
        /// then the Z range and DarkCover.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Cylinder([System.Runtime.InteropServices.In()] bool Vertical, [System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1, [System.Runtime.InteropServices.In()] bool DarkCover);
        
        /// <summary>
        /// The parameters are ordered Left, Right, Top, Bottom. For example, passing a rectangle of
        /// left 10, top 20, right 100 and bottom 200 in Rectangle's order sends Right=20, Top=100
        /// and Bottom=200.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Cube([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1, [System.Runtime.InteropServices.In()] bool DarkSides);
        
        /// <summary>
        /// It takes two corner points and one Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EllipseWithZ([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// It takes four X/Y points and one Z, for nine ints in total.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlaneWithZ([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2, [System.Runtime.InteropServices.In()] int X3, [System.Runtime.InteropServices.In()] int Y3, [System.Runtime.InteropServices.In()] int X4, [System.Runtime.InteropServices.In()] int Y4, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// It takes the same four points as PlaneWithZ but with a Z0/Z1 pair, for ten ints in
        /// total.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlaneFour3D([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2, [System.Runtime.InteropServices.In()] int X3, [System.Runtime.InteropServices.In()] int Y3, [System.Runtime.InteropServices.In()] int X4, [System.Runtime.InteropServices.In()] int Y4, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1);
        
        /// <summary>
        /// It uses Rectangle's four edges plus one Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RectangleWithZ([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// The parameter list has Left, Top and Bottom but no Right, followed by Z0 and Z1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RectangleZ([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1);
        
        /// <summary>
        /// Z comes before the string, unlike TextOut, which has only X and Y ahead of the text.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TextOut3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// It takes three X/Y points sharing one Z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TriangleWithZ([System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int X2, [System.Runtime.InteropServices.In()] int Y2, [System.Runtime.InteropServices.In()] int X3, [System.Runtime.InteropServices.In()] int Y3, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// The two colours are OLE_COLOR values passed as uint. The final Width argument is
        /// independent of the Width property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Frame3D([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint TopColor, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint BottomColor, [System.Runtime.InteropServices.In()] int Width);
        
        /// <summary>
        /// It uses the same four-int edge order as Rectangle.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EraseBackground([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom);
        
        /// <summary>
        /// The colours travel as uint OLE_COLOR values, and Direction as its enum's integer value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GradientFill([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint StartColor, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint EndColor, [System.Runtime.InteropServices.In()] TeeChart.EGradientDirection Direction);
        
        /// <summary>
        /// It passes both end points in one call, where LineTo passes only one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Line([System.Runtime.InteropServices.In()] int X0, [System.Runtime.InteropServices.In()] int Y0, [System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1);
        
        /// <summary>
        /// The parameter list has Left, Top and Right but no Bottom, followed by Z0 and Z1,
        /// mirroring RectangleZ.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RectangleY([System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1);
        
        /// <summary>
        /// Its DispId of 21 is lower than those of the members around it; the slot comes from its
        /// position, not from the id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Pixels3D([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint Value);
        
        /// <summary>
        /// This is a read-only int getter on DispId 46.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        int HandleDC {
            [System.Runtime.InteropServices.DispIdAttribute(46)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// It takes nine arguments: the orientation flag, four edges, the Z range, a VARIANT_BOOL
        /// flag and an int percentage.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Cone([System.Runtime.InteropServices.In()] bool Vertical, [System.Runtime.InteropServices.In()] int Left, [System.Runtime.InteropServices.In()] int Top, [System.Runtime.InteropServices.In()] int Right, [System.Runtime.InteropServices.In()] int Bottom, [System.Runtime.InteropServices.In()] int Z0, [System.Runtime.InteropServices.In()] int Z1, [System.Runtime.InteropServices.In()] bool Dark3D, [System.Runtime.InteropServices.In()] int ConePercent);
        
        /// <summary>
        /// The centre is given in ints, while Radius is a double.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Sphere([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] int Z, [System.Runtime.InteropServices.In()] double Radius);
        
        /// <summary>
        /// Filled comes first and Z comes last. Between them are two points and then the head width
        /// and height.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Arrow([System.Runtime.InteropServices.In()] bool Filled, [System.Runtime.InteropServices.In()] int X0, [System.Runtime.InteropServices.In()] int Y0, [System.Runtime.InteropServices.In()] int X1, [System.Runtime.InteropServices.In()] int Y1, [System.Runtime.InteropServices.In()] int HeadWidth, [System.Runtime.InteropServices.In()] int HeadHeight, [System.Runtime.InteropServices.In()] int Z);
        
        /// <summary>
        /// The image is marshaled as an interface pointer, so the caller must pass an object that
        /// implements stdole.IPicture.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw([System.Runtime.InteropServices.In()] int X, [System.Runtime.InteropServices.In()] int Y, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.IPicture Image);
        
        /// <summary>
        /// This is a read-only property whose result is wrapped like Brush, here as ITeePoint3D.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        TeeChart.ITeePoint3D RotationCenter {
            [System.Runtime.InteropServices.DispIdAttribute(52)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// This is a read-only int getter, and each read is a separate COM call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        int ChartXCenter {
            [System.Runtime.InteropServices.DispIdAttribute(53)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// It pairs with ChartXCenter, with the same read-only, uncached behaviour.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        int ChartYCenter {
            [System.Runtime.InteropServices.DispIdAttribute(54)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// It takes a single VARIANT_BOOL argument and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GrayScale([System.Runtime.InteropServices.In()] bool Inverted);
        
        /// <summary>
        /// XArray and YArray are each marshaled as a VARIANT, so a managed array arrives on the
        /// native side as a VARIANT holding a SAFEARRAY. ArraySize travels as a separate int, and
        /// nothing on the managed side compares it with the lengths of the two arrays.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PolygonWithZ([System.Runtime.InteropServices.In()] int ArraySize, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object XArray, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object YArray, [System.Runtime.InteropServices.In()] int Z);
    }
    
    /// <summary>
    /// This value adds the hidden flag to the dual and dispatchable bits carried by ICanvas.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4176)))]
    [System.Runtime.InteropServices.GuidAttribute("8A48BA34-FA69-4168-A477-026F96344C49")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IChartEditorPanel : TeeChart.ITeeLinked {
        
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX reserved by OLE, which is why this DispId is
        /// negative.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// It takes no arguments and returns nothing, so the call carries no coordinates across the
        /// boundary.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectUnderMouse();
    }
}
