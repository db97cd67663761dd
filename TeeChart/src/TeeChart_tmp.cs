/*
 * Declares managed COM interop types for a set of chart controls. These are four coclass wrappers
 * whose members are all extern and carry dispatch IDs, plus enums whose explicit values must match
 * the control's type library. Each wrapper is marked ComImport with no class interface, so the
 * runtime supplies every method, property accessor and event accessor body and forwards each call
 * to the underlying COM object by its DispId. A member's C# name can change freely, but its
 * DispId, parameter types and marshaling attributes cannot. The enums cross that boundary as plain
 * integers, and several are declared out of numeric order; in EDateTimeStep, for example,
 * dtOneMillisecond = 0 comes near the end. Only their explicit values carry meaning, never their
 * position. ChartGridClass is the only wrapper that names an outgoing source interface, and that
 * is how its OnClick event gets wired.
 */
namespace TeeChart {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Library TeeChart</summary>
    /// <summary>
    ///CoClass ChartEditorPanelClass
    ///<para>
    ///Implements the ChartEditorPanel interface</para>
    ///<para>
    ///Interface: ChartEditorPanel
    ///</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport()]
    [Guid("2C37B0AD-0FF7-4E18-BF8A-B43469A2C414")]
    public class ChartEditorPanelClass : IChartEditorPanel, ChartEditorPanel {
        /// <summary>
        /// The body comes from the runtime because of InternalCall on a ComImport class, and the
        /// call is dispatched to the COM object by this DispId. Changing the number would bind the
        /// call to a different member, or to none.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Dispatch IDs are scoped to one interface, so this 3 has nothing to do with the 3 used by
        /// ChartGridClass.ColCount or ChartGridNavigatorClass.EnableButtons. Any change must match
        /// the ChartEditorPanel interface, not the other classes in this file.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SelectUnderMouse();
    }
    
    /// <summary>
    ///Library TeeChart</summary>
    [ComImport()]
    [Guid("F069C83A-876F-4C9D-B540-D761428606DB")]
    [ComSourceInterfaces("TeeChart.IChartGridEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    public class ChartGridClass : IChartGrid, ChartGrid, IChartGridEvents_Event {
        /// <summary>
        /// Uses the same dispatch ID as the AboutBox declarations on the editor panel and page
        /// navigator. Each one still resolves against its own class's interface.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Takes no arguments and returns nothing, so any effect shows up only through later reads
        /// of the dimension properties such as GridHeight or GridWidth. Its DispId 10 fills the gap
        /// between GridLink (9) and ShowLabels (11).
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RecalcDimensions();
        /// <summary>
        /// The return value is marshaled as a COM interface pointer, so the caller gets an
        /// IChartGridCols reference into the live control. It is not a managed snapshot. Calling it
        /// again goes back through COM.
        /// </summary>
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IChartGridCols Cols();
        /// <summary>
        /// Mirrors Cols() with its own DispId 20 and returns an IChartGridRows interface pointer
        /// into the control under the same marshaling rule.
        /// </summary>
        [DispId(20)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IChartGridRows Rows();
        /// <summary>
        /// This property declares only a setter, so C# code can assign a TChart to the grid but
        /// cannot read one back through this wrapper. [param: In()] marshals the value from caller
        /// to control only.
        /// </summary>
        [DispId(44)]
        public virtual extern TChart Chart { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(44)] [param: In()] set; }
        /// <summary>
        /// Write-only in the same way as Chart, but it takes an int instead of an object reference.
        /// Reading it back through this class will not compile.
        /// </summary>
        [DispId(1)]
        public virtual extern int ChartLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [param: In()] set; }
        /// <summary>
        /// One of the few read-write properties on the grid. The getter and setter share DispId 2,
        /// and COM tells them apart by property-get versus property-put, not by the ID.
        /// </summary>
        [DispId(2)]
        public virtual extern int Col { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] [param: In()] set; }
        /// <summary>
        /// Read-only, so the column count can be observed here but not assigned. Changing it needs
        /// some other member of the control.
        /// </summary>
        [DispId(3)]
        public virtual extern int ColCount { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] get; }
        /// <summary>
        /// A read-write bool property. COM carries it as its own boolean type, and the interop
        /// layer converts it, so callers just see true or false.
        /// </summary>
        [DispId(5)]
        public virtual extern bool EditorMode { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] [param: In()] set; }
        /// <summary>
        /// Read-only. GridHeight and GridWidth are the measured sizes exposed by the control, and
        /// this wrapper has no setter for them.
        /// </summary>
        [DispId(6)]
        public virtual extern int GridHeight { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] get; }
        /// <summary>
        /// Read-only partner of GridHeight, dispatched through DispId 7.
        /// </summary>
        [DispId(7)]
        public virtual extern int GridWidth { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] get; }
        /// <summary>
        /// Read-write like Col. The getter and setter both go through DispId 8.
        /// </summary>
        [DispId(8)]
        public virtual extern int LeftCol { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(8)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(8)] [param: In()] set; }
        /// <summary>
        /// Read-only, unlike ChartLink, which is write-only. The two have separate DispIds (9 and
        /// 1), so nothing in this wrapper ties a value written to ChartLink to a value read from
        /// GridLink.
        /// </summary>
        [DispId(9)]
        public virtual extern int GridLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(9)] get; }
        /// <summary>
        /// ShowLabels, ShowColors and ShowFields are independent read-write flags with consecutive
        /// DispIds 11, 12 and 13.
        /// </summary>
        [DispId(11)]
        public virtual extern bool ShowLabels { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(11)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(11)] [param: In()] set; }
        /// <summary>
        /// Read-write flag, dispatched through DispId 12.
        /// </summary>
        [DispId(12)]
        public virtual extern bool ShowColors { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(12)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(12)] [param: In()] set; }
        /// <summary>
        /// Read-write flag, dispatched through DispId 13.
        /// </summary>
        [DispId(13)]
        public virtual extern bool ShowFields { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(13)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(13)] [param: In()] set; }
        /// <summary>
        /// C# cannot declare a named indexed property, so the Colwidths property is exposed as a
        /// pair of accessor methods that share DispId 4. This is the put half, taking the column
        /// Index first and the new Value second, matching the COM parameter order.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Colwidths([In()] int Index, [In()] int Value);
        /// <summary>
        /// The get half of the Colwidths pair. It passes the column Index through DispId 4 and
        /// returns the int stored for that column. Both halves must keep the same DispId and index
        /// type.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int get_Colwidths([In()] int Index);
        /// <summary>
        /// The add and remove accessors are supplied by the runtime. A handler attached here is
        /// hooked to the COM object through the source interface named in the class's
        /// ComSourceInterfaces attribute. The trailing double null in that attribute's string ends
        /// the list of interface names.
        /// </summary>
        public virtual extern event IChartGridEvents_OnClickEventHandler OnClick;
    }
    
    /// <summary>
    ///Library TeeChart</summary>
    /// <summary>
    ///CoClass ChartGridNavigatorClass
    ///<para>
    ///Implements the ChartGridNavigator interface</para>
    ///<para>
    ///Interface: ChartGridNavigator
    ///</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport()]
    [Guid("A92B03A8-D509-4D2F-A953-B26ED8498AB0")]
    public class ChartGridNavigatorClass : IChartGridNavigator, ChartGridNavigator {
        /// <summary>
        /// This is the only member declared on the grid navigator wrapper. It has DispId 3, while
        /// the page navigator's EnableButtons has DispId 2, so the two cannot be treated as the
        /// same dispatch entry despite the shared name.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EnableButtons();
    }
    
    /// <summary>
    ///Library TeeChart</summary>
    /// <summary>
    ///CoClass ChartPageNavigatorClass
    ///<para>
    ///Implements the ChartPageNavigator interface</para>
    ///<para>
    ///Interface: ChartPageNavigator
    ///</para></summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport()]
    [Guid("C4BB55C5-9F2C-4B46-86F3-F3BB52A83B4E")]
    public class ChartPageNavigatorClass : IChartPageNavigator, ChartPageNavigator {
        /// <summary>
        /// Declared on the page navigator but not on the grid navigator, so AboutBox is not
        /// available through ChartGridNavigatorClass.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Uses DispId 2 on the page navigator's interface. Keep it separate from the grid
        /// navigator's EnableButtons, which is bound to 3.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EnableButtons();
    }
    
    /// <summary>
    ///3B2B980A-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B980A-FBBF-11D4-93CA-006008A7EED4")]
    public enum EBackImageMode {
        
        /// <summary>
        ///0</summary>
        pbmStretch = 0,
        
        /// <summary>
        ///1</summary>
        pbmTile = 1,
        
        /// <summary>
        ///2</summary>
        pbmCenter = 2,
    }
    
    /// <summary>
    ///3B2B97F8-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97F8-FBBF-11D4-93CA-006008A7EED4")]
    public enum EBarStyle {
        
        /// <summary>
        ///0</summary>
        bsRectangle = 0,
        
        /// <summary>
        ///1</summary>
        bsPyramid = 1,
        
        /// <summary>
        ///2</summary>
        bsInvPyramid = 2,
        
        /// <summary>
        ///3</summary>
        bsCilinder = 3,
        
        /// <summary>
        ///4</summary>
        bsEllipse = 4,
        
        /// <summary>
        ///5</summary>
        bsArrow = 5,
        
        /// <summary>
        ///6</summary>
        bsRectGradient = 6,
        
        /// <summary>
        ///7</summary>
        bsCone = 7,
    }
    
    /// <summary>
    ///3B2B980F-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B980F-FBBF-11D4-93CA-006008A7EED4")]
    public enum ECanvasBackMode {
        
        /// <summary>
        ///2</summary>
        cbmOpaque = 2,
        
        /// <summary>
        ///1</summary>
        cbmTransparent = 1,
        
        /// <summary>
        ///0</summary>
        cbmNone = 0,
    }
    
    /// <summary>
    ///3B2B9810-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9810-FBBF-11D4-93CA-006008A7EED4")]
    public enum ECanvasTextAlign {
        
        /// <summary>
        ///0</summary>
        ctaLeft = 0,
        
        /// <summary>
        ///1</summary>
        ctaCenter = 1,
        
        /// <summary>
        ///2</summary>
        ctaRight = 2,
    }
    
    /// <summary>
    ///3B2B97EC-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97EC-FBBF-11D4-93CA-006008A7EED4")]
    public enum EChartPenStyle {
        
        /// <summary>
        ///0</summary>
        [TypeLibVar(1)]
        psSolid = 0,
        
        /// <summary>
        ///1</summary>
        [TypeLibVar(1)]
        psDash = 1,
        
        /// <summary>
        ///2</summary>
        [TypeLibVar(1)]
        psDot = 2,
        
        /// <summary>
        ///3</summary>
        [TypeLibVar(1)]
        psDashDot = 3,
        
        /// <summary>
        ///4</summary>
        [TypeLibVar(1)]
        psDashDotDot = 4,
        
        /// <summary>
        ///5</summary>
        [TypeLibVar(1)]
        psClear = 5,
        
        /// <summary>
        ///6</summary>
        [TypeLibVar(1)]
        psInsideFrame = 6,
        
        /// <summary>
        ///7</summary>
        psSmallDots = 7,
    }
    
    /// <summary>
    ///3B2B97FF-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97FF-FBBF-11D4-93CA-006008A7EED4")]
    public enum EConstants {
        
        /// <summary>
        ///536870912</summary>
        [TypeLibVar(1)]
        clTeeColor = 536870912,
        
        /// <summary>
        ///536870911</summary>
        clNone = 536870911,
    }
    
    /// <summary>
    ///3B2B97EF-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97EF-FBBF-11D4-93CA-006008A7EED4")]
    public enum EDragState {
        
        /// <summary>
        ///0</summary>
        dsDragEnter = 0,
        
        /// <summary>
        ///1</summary>
        dsDragLeave = 1,
        
        /// <summary>
        ///2</summary>
        dsDragMove = 2,
    }
    
    /// <summary>
    ///3B2B9813-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9813-FBBF-11D4-93CA-006008A7EED4")]
    public enum EFunctionPeriodAlign {
        
        /// <summary>
        ///0</summary>
        paFirst = 0,
        
        /// <summary>
        ///1</summary>
        paCenter = 1,
        
        /// <summary>
        ///2</summary>
        paLast = 2,
    }
    
    /// <summary>
    ///3B2B9814-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9814-FBBF-11D4-93CA-006008A7EED4")]
    public enum EFunctionPeriodStyle {
        
        /// <summary>
        ///0</summary>
        psNumPoints = 0,
        
        /// <summary>
        ///1</summary>
        psRange = 1,
    }
    
    /// <summary>
    ///3B2B97FC-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97FC-FBBF-11D4-93CA-006008A7EED4")]
    public enum EAxisType {
        
        /// <summary>
        ///0</summary>
        atLeft = 0,
        
        /// <summary>
        ///1</summary>
        atTop = 1,
        
        /// <summary>
        ///2</summary>
        atRight = 2,
        
        /// <summary>
        ///3</summary>
        atBottom = 3,
        
        /// <summary>
        ///4</summary>
        atDepth = 4,
        
        /// <summary>
        ///5</summary>
        atCustom = 5,
    }
    
    /// <summary>
    ///E517CB2B-1C48-11D5-9400-006008A7EED4</summary>
    [GuidAttribute("E517CB2B-1C48-11D5-9400-006008A7EED4")]
    public enum EAnnotationPosition {
        
        /// <summary>
        ///0</summary>
        ppLeftTop = 0,
        
        /// <summary>
        ///1</summary>
        ppLeftBottom = 1,
        
        /// <summary>
        ///2</summary>
        ppRightTop = 2,
        
        /// <summary>
        ///3</summary>
        ppRightBottom = 3,
    }
    
    /// <summary>
    ///499A9AB7-0C46-4B9C-BFE7-EC3347471066</summary>
    [GuidAttribute("499A9AB7-0C46-4B9C-BFE7-EC3347471066")]
    public enum EAxisArrowToolPosition {
        
        /// <summary>
        ///0</summary>
        aaStart = 0,
        
        /// <summary>
        ///1</summary>
        aaEnd = 1,
        
        /// <summary>
        ///2</summary>
        aaBoth = 2,
    }
    
    /// <summary>
    ///6B2467B8-1132-4543-862F-A54B1B55322B</summary>
    [GuidAttribute("6B2467B8-1132-4543-862F-A54B1B55322B")]
    public enum EAxisLabelAlign {
        
        /// <summary>
        ///0</summary>
        alDefault = 0,
        
        /// <summary>
        ///1</summary>
        alOpposite = 1,
    }
    
    /// <summary>
    ///3B2B97F1-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97F1-FBBF-11D4-93CA-006008A7EED4")]
    public enum EAxisLabelStyle {
        
        /// <summary>
        ///0</summary>
        talAuto = 0,
        
        /// <summary>
        ///1</summary>
        talNone = 1,
        
        /// <summary>
        ///2</summary>
        talValue = 2,
        
        /// <summary>
        ///3</summary>
        talMark = 3,
        
        /// <summary>
        ///4</summary>
        talText = 4,
    }
    
    /// <summary>
    ///3B2B97EA-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97EA-FBBF-11D4-93CA-006008A7EED4")]
    public enum EBorderStyle {
        
        /// <summary>
        ///0</summary>
        [TypeLibVar(1)]
        bsNone = 0,
        
        /// <summary>
        ///1</summary>
        [TypeLibVar(1)]
        bsSingle = 1,
    }
    
    /// <summary>
    ///3B2B97F3-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97F3-FBBF-11D4-93CA-006008A7EED4")]
    public enum EBrushStyle {
        
        /// <summary>
        ///0</summary>
        bsSolid = 0,
        
        /// <summary>
        ///1</summary>
        bsClear = 1,
        
        /// <summary>
        ///2</summary>
        bsHorizontal = 2,
        
        /// <summary>
        ///3</summary>
        bsVertical = 3,
        
        /// <summary>
        ///4</summary>
        bsFDiagonal = 4,
        
        /// <summary>
        ///5</summary>
        bsBDiagonal = 5,
        
        /// <summary>
        ///6</summary>
        bsCross = 6,
        
        /// <summary>
        ///7</summary>
        bsDiagCross = 7,
        
        /// <summary>
        ///8</summary>
        bsFill80 = 8,
        
        /// <summary>
        ///9</summary>
        bsFill60 = 9,
        
        /// <summary>
        ///10</summary>
        bsFill40 = 10,
        
        /// <summary>
        ///11</summary>
        bsFill20 = 11,
        
        /// <summary>
        ///12</summary>
        bsFill10 = 12,
        
        /// <summary>
        ///13</summary>
        bsZigZag = 13,
        
        /// <summary>
        ///14</summary>
        bsVertSmall = 14,
        
        /// <summary>
        ///15</summary>
        bsHorizSmall = 15,
        
        /// <summary>
        ///16</summary>
        bsDiagSmall = 16,
        
        /// <summary>
        ///17</summary>
        bsBackDiagSmall = 17,
        
        /// <summary>
        ///18</summary>
        bsCrossSmall = 18,
        
        /// <summary>
        ///19</summary>
        bsBackCrossSmall = 19,
    }
    
    /// <summary>
    ///3B2B9802-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9802-FBBF-11D4-93CA-006008A7EED4")]
    public enum ECandleStyle {
        
        /// <summary>
        ///0</summary>
        csCandleBar = 0,
        
        /// <summary>
        ///1</summary>
        csCandleStick = 1,
        
        /// <summary>
        ///2</summary>
        csOpenClose = 2,
    }
    
    /// <summary>
    ///3B2B97F9-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97F9-FBBF-11D4-93CA-006008A7EED4")]
    public enum EChartScroll {
        
        /// <summary>
        ///0</summary>
        [TypeLibVar(1)]
        pmNone = 0,
        
        /// <summary>
        ///1</summary>
        [TypeLibVar(1)]
        pmHorizontal = 1,
        
        /// <summary>
        ///2</summary>
        [TypeLibVar(1)]
        pmVertical = 2,
        
        /// <summary>
        ///3</summary>
        [TypeLibVar(1)]
        pmBoth = 3,
    }
    
    /// <summary>
    ///E23E11A3-394D-11D5-943A-006008A7EED4</summary>
    [GuidAttribute("E23E11A3-394D-11D5-943A-006008A7EED4")]
    public enum EDatasourceType {
        
        /// <summary>
        ///0</summary>
        dstAllRecords = 0,
        
        /// <summary>
        ///1</summary>
        dstSingleRecord = 1,
    }
    
    /// <summary>
    ///3B2B97EB-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97EB-FBBF-11D4-93CA-006008A7EED4")]
    public enum EDragMode {
        
        /// <summary>
        ///0</summary>
        dmManual = 0,
        
        /// <summary>
        ///1</summary>
        dmAutomatic = 1,
    }
    
    /// <summary>
    ///054D2794-0B03-4879-80D6-E6708BE79B14</summary>
    [GuidAttribute("054D2794-0B03-4879-80D6-E6708BE79B14")]
    public enum ECursorToolStyle {
        
        /// <summary>
        ///0</summary>
        cssHorizontal = 0,
        
        /// <summary>
        ///1</summary>
        cssVertical = 1,
        
        /// <summary>
        ///2</summary>
        cssBoth = 2,
    }
    
    /// <summary>
    ///F3588AC4-8EBE-4ED8-9F98-A7411B88DDFD</summary>
    [GuidAttribute("F3588AC4-8EBE-4ED8-9F98-A7411B88DDFD")]
    public enum ECustomSeriesStack {
        
        /// <summary>
        ///0</summary>
        cssNone = 0,
        
        /// <summary>
        ///1</summary>
        cssOverlap = 1,
        
        /// <summary>
        ///2</summary>
        cssStack = 2,
        
        /// <summary>
        ///3</summary>
        cssStack100 = 3,
    }
    
    /// <summary>
    ///105CD92A-ED20-11D4-93AC-006008A7EED4</summary>
    [GuidAttribute("105CD92A-ED20-11D4-93AC-006008A7EED4")]
    public enum EBezierStyle {
        
        /// <summary>
        ///0</summary>
        bsWindows = 0,
        
        /// <summary>
        ///1</summary>
        bsBezier3 = 1,
        
        /// <summary>
        ///2</summary>
        bsBezier4 = 2,
    }
    
    /// <summary>
    ///5A8B401F-3AD3-417D-8DD0-E06CEAEC8B57</summary>
    [GuidAttribute("5A8B401F-3AD3-417D-8DD0-E06CEAEC8B57")]
    public enum EChartObjectShapeStyle {
        
        /// <summary>
        ///0</summary>
        fosRectangle = 0,
        
        /// <summary>
        ///1</summary>
        fosRoundRectangle = 1,
    }
    
    /// <summary>
    ///3B2B97FD-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B97FD-FBBF-11D4-93CA-006008A7EED4")]
    public enum EDateTimeStep {
        
        /// <summary>
        ///1</summary>
        [TypeLibVar(1)]
        dtOneSecond = 1,
        
        /// <summary>
        ///2</summary>
        [TypeLibVar(1)]
        dtFiveSeconds = 2,
        
        /// <summary>
        ///3</summary>
        [TypeLibVar(1)]
        dtTenSeconds = 3,
        
        /// <summary>
        ///4</summary>
        [TypeLibVar(1)]
        dtFifteenSeconds = 4,
        
        /// <summary>
        ///5</summary>
        [TypeLibVar(1)]
        dtThirtySeconds = 5,
        
        /// <summary>
        ///6</summary>
        [TypeLibVar(1)]
        dtOneMinute = 6,
        
        /// <summary>
        ///7</summary>
        [TypeLibVar(1)]
        dtFiveMinutes = 7,
        
        /// <summary>
        ///8</summary>
        [TypeLibVar(1)]
        dtTenMinutes = 8,
        
        /// <summary>
        ///9</summary>
        [TypeLibVar(1)]
        dtFifteenMinutes = 9,
        
        /// <summary>
        ///10</summary>
        [TypeLibVar(1)]
        dtThirtyMinutes = 10,
        
        /// <summary>
        ///11</summary>
        [TypeLibVar(1)]
        dtOneHour = 11,
        
        /// <summary>
        ///12</summary>
        [TypeLibVar(1)]
        dtTwoHours = 12,
        
        /// <summary>
        ///13</summary>
        [TypeLibVar(1)]
        dtSixHours = 13,
        
        /// <summary>
        ///14</summary>
        [TypeLibVar(1)]
        dtTwelveHours = 14,
        
        /// <summary>
        ///15</summary>
        [TypeLibVar(1)]
        dtOneDay = 15,
        
        /// <summary>
        ///16</summary>
        [TypeLibVar(1)]
        dtTwoDays = 16,
        
        /// <summary>
        ///17</summary>
        [TypeLibVar(1)]
        dtThreeDays = 17,
        
        /// <summary>
        ///18</summary>
        [TypeLibVar(1)]
        dtOneWeek = 18,
        
        /// <summary>
        ///19</summary>
        [TypeLibVar(1)]
        dtHalfMonth = 19,
        
        /// <summary>
        ///20</summary>
        [TypeLibVar(1)]
        dtOneMonth = 20,
        
        /// <summary>
        ///21</summary>
        [TypeLibVar(1)]
        dtTwoMonths = 21,
        
        /// <summary>
        ///22</summary>
        [TypeLibVar(1)]
        dtThreeMonths = 22,
        
        /// <summary>
        ///23</summary>
        [TypeLibVar(1)]
        dtFourMonths = 23,
        
        /// <summary>
        ///0</summary>
        dtOneMillisecond = 0,
        
        /// <summary>
        ///24</summary>
        dtSixMonths = 24,
        
        /// <summary>
        ///25</summary>
        dtOneYear = 25,
    }
    
    /// <summary>
    ///3B2B9812-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9812-FBBF-11D4-93CA-006008A7EED4")]
    public enum EErrorSeriesStyle {
        
        /// <summary>
        ///0</summary>
        essLeft = 0,
        
        /// <summary>
        ///1</summary>
        essRight = 1,
        
        /// <summary>
        ///2</summary>
        essLeftRight = 2,
        
        /// <summary>
        ///3</summary>
        essTop = 3,
        
        /// <summary>
        ///4</summary>
        essBottom = 4,
        
        /// <summary>
        ///5</summary>
        essTopBottom = 5,
    }
    
    /// <summary>
    ///3B2B9803-FBBF-11D4-93CA-006008A7EED4</summary>
    [GuidAttribute("3B2B9803-FBBF-11D4-93CA-006008A7EED4")]
    public enum EErrorWidthUnits {
        
        /// <summary>
        ///0</summary>
        [TypeLibVar(1)]
        ewuPercent = 0,
        
        /// <summary>
        ///1</summary>
        [TypeLibVar(1)]
        ewuPixels = 1,
    }
}
