/*
 * Declares runtime-callable wrappers for a chart ActiveX control and its companion preview panel,
 * editor, commander, previewer and list-box objects, plus two sequential structs that cross the
 * COM boundary by value. Each class is a ComImport type identified by its Guid, so creating one
 * with new asks COM to create that object. Every extern method or accessor is routed to the object
 * by its DispId. Classes that name a source interface in ComSourceInterfaces expose extern events:
 * attaching a handler connects the runtime to the object's event source. On the chart class,
 * AddSeries yields the int index that the other series members take, so series calls start from
 * it.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The extern members on these classes have no managed body; the runtime forwards each call to
    /// the COM object by the DispId given, so a DispId must match the control's interface, not the
    /// member's position.
    /// </summary>
    [TypeLibType(((short)(34)))]
    [Guid("1FDB3FEB-A12B-4A8F-9BA7-CC342949D9AF")]
    [ComSourceInterfaces("TeeChart.ITeePreviewPanelEvents\0\0")]
    [ClassInterface(((short)(0)))]
    [ComImport()]
    public class TeePreviewPanelClass : ITeePreviewPanel, TeePreviewPanel, ITeePreviewPanelEvents_Event
    {
        
        /// <summary>
        /// DispId -552 is the standard dispatch ID for AboutBox, which is why it repeats across
        /// every class here.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Repaint is DispId 12 here but 39 on the chart class. Each class's DispIds follow its own
        /// interface, so a shared member name never implies a shared number.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Repaint();
        
        /// <summary>
        /// Takes the chart as an interface pointer through MarshalAs Interface. AddChartLink below
        /// takes a plain int instead, so code that holds only an int uses that member.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddChart([In()] [MarshalAs(UnmanagedType.Interface)] TChart Value);
        
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintPage();
        
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddChartLink([In()] int Value);

        /// <summary>
        /// Attaching a handler connects to the source interface named in ComSourceInterfaces. That
        /// string lists interface names separated and ended by null characters, which is why it
        /// ends in \0\0.
        /// </summary>
        public virtual extern event ITeePreviewPanelEvents_OnChangeMarginsEventHandler OnChangeMargins;
    }
    
    /// <summary>
    /// Declares no ComSourceInterfaces and no events, so managed code cannot subscribe to anything
    /// the editor raises through this class.
    /// </summary>
    [TypeLibType(((short)(34)))]
    [Guid("B6C10530-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComImport()]
    public class TeeEditorClass : ITeeEditor, TeeEditor
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Takes no arguments, unlike the chart class's ShowEditor, which accepts a series index.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowEditor();

        /// <summary>
        /// Chart and ChartLink have only setters. Managed code can assign the target chart, as an
        /// interface or as an int, but cannot read either value back through this class.
        /// </summary>
        [DispId(44)]
        public virtual extern TChart Chart { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(44)] [param: In()] set; }
        [DispId(1)]
        public virtual extern int ChartLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [param: In()] set; }
        /// <summary>
        /// A string property without MarshalAs crosses COM as a BSTR by default, the same form
        /// SeriesTitleLegend states explicitly.
        /// </summary>
        [DispId(2)]
        public virtual extern string EditorTitle { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] [param: In()] set; }
        [DispId(3)]
        public virtual extern ETeeEditorPage DefaultPage { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] [param: In()] set; }
        [DispId(5)]
        public virtual extern bool AutoRepaint { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] [param: In()] set; }
        /// <summary>
        /// ShowPages and Options have only getters. Their settings are changed through the returned
        /// interface, not by assigning a new object.
        /// </summary>
        [DispId(6)]
        public virtual extern ITeeEditorShowPages ShowPages { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] get; }
        /// <summary>
        /// EditorLink is get-only on the editor but set-only on the commander, and both are typed
        /// int.
        /// </summary>
        [DispId(8)]
        public virtual extern int EditorLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(8)] get; }
        [DispId(7)]
        public virtual extern ITeeEditorOptions Options { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] get; }
    }
    
    [TypeLibType(((short)(34)))]
    [Guid("B6C10532-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComSourceInterfaces("TeeChart.ITeeCommanderEvents\0\0")]
    [ComImport()]
    public class TeeCommanderClass : ITeeCommander, TeeCommander, ITeeCommanderEvents_Event
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();

        [DispId(44)]
        public virtual extern TChart Chart { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(44)] [param: In()] set; }
        [DispId(1)]
        public virtual extern int ChartLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [param: In()] set; }
        [DispId(2)]
        public virtual extern bool LabelValues { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] [param: In()] set; }
        /// <summary>
        /// -501 and -514 are the standard dispatch IDs for back color and Enabled, so these two
        /// members bind to the control's stock properties. Color is carried as a uint, like the
        /// other colors in this namespace.
        /// </summary>
        [DispId(-501)]
        public virtual extern uint Color { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(-501)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(-501)] [param: In()] set; }
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(-514)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(-514)] [param: In()] set; }
        /// <summary>
        /// Editor and Previewer accept the coclass interfaces and cannot be read back. EditorLink
        /// and PreviewerLink below are their int-typed setters.
        /// </summary>
        [DispId(3)]
        public virtual extern TeeEditor Editor { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] [param: In()] set; }
        [DispId(4)]
        public virtual extern TeePreviewer Previewer { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(4)] [param: In()] set; }
        [DispId(5)]
        public virtual extern int EditorLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] [param: In()] set; }
        [DispId(6)]
        public virtual extern int PreviewerLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] [param: In()] set; }
        [DispId(7)]
        public virtual extern bool Vertical { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] [param: In()] set; }
        /// <summary>
        /// Controls and Buttons are typed object and cross COM as VARIANTs, so the compiler does
        /// not check what kind of value is assigned.
        /// </summary>
        [DispId(9)]
        public virtual extern object Controls { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(9)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(9)] [param: In()] set; }
        [DispId(8)]
        public virtual extern object Buttons { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(8)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(8)] [param: In()] set; }

        /// <summary>
        /// The commander's only event. Attaching a handler connects to ITeeCommanderEvents, the
        /// interface named in this class's ComSourceInterfaces.
        /// </summary>
        public virtual extern event ITeeCommanderEvents_OnEditedChartEventHandler OnEditedChart;
    }
    
    /// <summary>
    /// Like the editor class, declares no source interface and no events.
    /// </summary>
    [TypeLibType(((short)(34)))]
    [Guid("B6C10531-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComImport()]
    public class TeePreviewerClass : ITeePreviewer, TeePreviewer
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowPreview();

        [DispId(44)]
        public virtual extern TChart Chart { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(44)] [param: In()] set; }
        [DispId(1)]
        public virtual extern int ChartLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] [param: In()] set; }
        [DispId(2)]
        public virtual extern string PreviewTitle { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] [param: In()] set; }
        /// <summary>
        /// PaperColor is a uint color that can be both read and written, unlike the set-only Chart
        /// and ChartLink.
        /// </summary>
        [DispId(4)]
        public virtual extern uint PaperColor { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(4)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(4)] [param: In()] set; }
        /// <summary>
        /// PreviewerLink is get-only here and set-only on the commander class.
        /// </summary>
        [DispId(5)]
        public virtual extern int PreviewerLink { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] get; }
        [DispId(6)]
        public virtual extern bool Maximized { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] [param: In()] set; }
        [DispId(7)]
        public virtual extern ITeePreviewerOptions Options { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] get; }
    }
    
    /// <summary>
    /// Event members come from ITChartEvents_Event, wired through the source interface named below,
    /// so they do not appear as members of this class.
    /// </summary>
    [TypeLibType(((short)(34)))]
    [Guid("B6C10489-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComSourceInterfaces("TeeChart.ITChartEvents\0\0")]
    [ComImport()]
    public class TChartClass : ITChart, TChart, ITChartEvents_Event
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// The returned int is the index that ChangeSeriesType, RemoveSeries, Series and the other
        /// index-taking members accept.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddSeries([In()] ESeriesClass SeriesClass);
        
        /// <summary>
        /// SeriesIndex is an index as returned by AddSeries or CloneSeries, and NewSeriesType takes
        /// the same ESeriesClass enum that AddSeries accepts.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ChangeSeriesType([In()] int SeriesIndex, [In()] ESeriesClass NewSeriesType);
        
        /// <summary>
        /// The return value is the index of the new copy, distinct from SourceSeriesIndex.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CloneSeries([In()] int SourceSeriesIndex);
        
        /// <summary>
        /// DC is passed as a 32-bit int, so a device-context handle has to fit in 32 bits when
        /// handed to this call.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Draw([In()] int DC, [In()] int Left, [In()] int Top, [In()] int Right, [In()] int Bottom);
        
        /// <summary>
        /// Both arguments are series indexes of the kind AddSeries returns.
        /// </summary>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ExchangeSeries([In()] int Series1, [In()] int Series2);
        
        /// <summary>
        /// Returns a double for the given EDateTimeStep enum value. The result comes straight from
        /// the control with no managed conversion.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern double GetDateTimeStep([In()] EDateTimeStep DateTimeStep);
        
        /// <summary>
        /// The result is an OLE_COLOR carried as uint; IsFreeSeriesColor takes the same form, so a
        /// value from here can be passed straight back to it.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint GetFreeSeriesColor([In()] bool CheckBackgroundColor);
        
        /// <summary>
        /// MarshalAs Interface hands back the object as an ISeries interface wrapper, the same type
        /// that Series returns.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ISeries GetLabelsSeries([In()] EAxisType DestAxis);
        
        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsFreeSeriesColor([In()] [ComAliasName("stdole.OLE_COLOR")] uint AColor, [In()] bool CheckBackgroundColor);
        
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllSeries();
        
        /// <summary>
        /// Takes a single series index. RemoveAllSeries above takes none and clears every series at
        /// once.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveSeries([In()] int SeriesIndex);
        
        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Repaint();
        
        /// <summary>
        /// The return is marshalled explicitly as a BSTR, so the caller receives an ordinary
        /// managed string.
        /// </summary>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string SeriesTitleLegend([In()] int ASeriesIndex);
        
        /// <summary>
        /// Omitting SeriesIndex sends -1 through the optional-parameter default rather than a valid
        /// series index.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowEditor(
                    [Optional()] [DefaultParameterValue(-1)] int SeriesIndex);
        
        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StopMouse();
        
        /// <summary>
        /// Takes one series index, whereas ShowEditor takes an optional one.
        /// </summary>
        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EditOneSeries([In()] int SeriesIndex);
        
        /// <summary>
        /// Takes the rectangle as four separate ints rather than a TeeRect, so callers holding a
        /// TeeRect pass its fields one by one.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ChartRect([In()] int Left, [In()] int Top, [In()] int Right, [In()] int Bottom);
        
        /// <summary>
        /// Declared with DispId 55 above RefreshData at 54; the order of declaration here does not
        /// set the dispatch order.
        /// </summary>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ClearChart();
        
        /// <summary>
        /// Dispatched by DispId 54, which need not follow source order.
        /// </summary>
        [DispId(54)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RefreshData();
        
        /// <summary>
        /// Example: int i = AddSeries(someClass) followed by Series(i) returns the ISeries wrapper
        /// for the series just added.
        /// </summary>
        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ISeries Series([In()] int SeriesIndex);

        /// <summary>
        /// Axis, Canvas, Header, Legend, Panel, Scroll and Zoom have only getters and occupy
        /// DispIds 1 to 7. Each read goes through COM and returns an interface wrapper.
        /// </summary>
        [DispId(1)]
        public virtual extern IAxes Axis { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(1)] get; }
        [DispId(2)]
        public virtual extern ICanvas Canvas { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(2)] get; }
        [DispId(3)]
        public virtual extern ITitles Header { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(3)] get; }
        [DispId(4)]
        public virtual extern ILegend Legend { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(4)] get; }
        [DispId(5)]
        public virtual extern IPanel Panel { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(5)] get; }
        [DispId(6)]
        public virtual extern IScroll Scroll { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(6)] get; }
        [DispId(7)]
        public virtual extern IZoom Zoom { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] get; }

        /// <summary>
        /// Each extern event in this block belongs to ITChartEvents_Event. Attaching a handler to
        /// any of them connects to ITChartEvents, the interface named in this class's
        /// ComSourceInterfaces.
        /// </summary>
        public virtual extern event ITChartEvents_OnAfterDrawEventHandler OnAfterDraw;
        public virtual extern event ITChartEvents_OnAllowScrollEventHandler OnAllowScroll;
        public virtual extern event ITChartEvents_OnBeforeDrawAxesEventHandler OnBeforeDrawAxes;
        public virtual extern event ITChartEvents_OnBeforeDrawChartEventHandler OnBeforeDrawChart;
        public virtual extern event ITChartEvents_OnBeforeDrawSeriesEventHandler OnBeforeDrawSeries;
        public virtual extern event ITChartEvents_OnCalendarSeriesChangeEventHandler OnCalendarSeriesChange;
        public virtual extern event ITChartEvents_OnClickEventHandler OnClick;
        public virtual extern event ITChartEvents_OnClickAxisEventHandler OnClickAxis;
        public virtual extern event ITChartEvents_OnClickBackgroundEventHandler OnClickBackground;
        public virtual extern event ITChartEvents_OnClickLegendEventHandler OnClickLegend;
        public virtual extern event ITChartEvents_OnClickSeriesEventHandler OnClickSeries;
        public virtual extern event ITChartEvents_OnCursorToolChangeEventHandler OnCursorToolChange;
        public virtual extern event ITChartEvents_OnDatabaseRecordEventHandler OnDatabaseRecord;
        public virtual extern event ITChartEvents_OnDblClickEventHandler OnDblClick;
        public virtual extern event ITChartEvents_OnDragDropEventHandler OnDragDrop;
        public virtual extern event ITChartEvents_OnDragOverEventHandler OnDragOver;
        public virtual extern event ITChartEvents_OnDrawLineToolDraggedLineEventHandler OnDrawLineToolDraggedLine;
        public virtual extern event ITChartEvents_OnDrawLineToolLineDragEventHandler OnDrawLineToolLineDrag;
        public virtual extern event ITChartEvents_OnDrawLineToolNewLineEventHandler OnDrawLineToolNewLine;
        public virtual extern event ITChartEvents_OnDrawLineToolSelectLineEventHandler OnDrawLineToolSelectLine;
        public virtual extern event ITChartEvents_OnEndDragEventHandler OnEndDrag;
        public virtual extern event ITChartEvents_OnEnterEventHandler OnEnter;
        public virtual extern event ITChartEvents_OnExitEventHandler OnExit;
        public virtual extern event ITChartEvents_OnGetAxisLabelEventHandler OnGetAxisLabel;
        public virtual extern event ITChartEvents_OnGetLegendPosEventHandler OnGetLegendPos;
        public virtual extern event ITChartEvents_OnGetLegendRectEventHandler OnGetLegendRect;
        public virtual extern event ITChartEvents_OnGetLegendTextEventHandler OnGetLegendText;
        public virtual extern event ITChartEvents_OnGetNextAxisLabelEventHandler OnGetNextAxisLabel;
        public virtual extern event ITChartEvents_OnGetSeriesContourLevelEventHandler OnGetSeriesContourLevel;
        public virtual extern event ITChartEvents_OnGetSeriesMarkEventHandler OnGetSeriesMark;
        public virtual extern event ITChartEvents_OnGetSeriesPointerStyleEventHandler OnGetSeriesPointerStyle;
        public virtual extern event ITChartEvents_OnMarkTipToolGetTextEventHandler OnMarkTipToolGetText;
        public virtual extern event ITChartEvents_OnMouseDownEventHandler OnMouseDown;
        public virtual extern event ITChartEvents_OnMouseMoveEventHandler OnMouseMove;
        public virtual extern event ITChartEvents_OnMouseUpEventHandler OnMouseUp;
        public virtual extern event ITChartEvents_OnNearestToolChangeEventHandler OnNearestToolChange;
        public virtual extern event ITChartEvents_OnPageChangeEventHandler OnPageChange;
        public virtual extern event ITChartEvents_OnResizeEventHandler OnResize;
        public virtual extern event ITChartEvents_OnScrollEventHandler OnScroll;
        public virtual extern event ITChartEvents_OnSeriesAfterDrawValuesEventHandler OnSeriesAfterDrawValues;
        public virtual extern event ITChartEvents_OnSeriesBeforeAddEventHandler OnSeriesBeforeAdd;
        public virtual extern event ITChartEvents_OnSeriesBeforeDrawValuesEventHandler OnSeriesBeforeDrawValues;
        public virtual extern event ITChartEvents_OnStartDragEventHandler OnStartDrag;
        public virtual extern event ITChartEvents_OnTimerEventHandler OnTimer;
        public virtual extern event ITChartEvents_OnUndoZoomEventHandler OnUndoZoom;
        public virtual extern event ITChartEvents_OnZoomEventHandler OnZoom;
    }
    
    /// <summary>
    /// The list box exposes one method and one event, and its events come from ITeeListBoxEvents.
    /// </summary>
    [TypeLibType(((short)(34)))]
    [Guid("B6C1052D-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComSourceInterfaces("TeeChart.ITeeListBoxEvents\0\0")]
    [ComImport()]
    public class TeeListBoxClass : ITeeListBox, TeeListBox, ITeeListBoxEvents_Event
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UpdateSeries();

        /// <summary>
        /// Attaching a handler connects through ITeeListBoxEvents, the interface named in this
        /// class's ComSourceInterfaces.
        /// </summary>
        public virtual extern event ITeeListBoxEvents_OnDblClickSeriesEventHandler OnDblClickSeries;
    }
    
    /// <summary>
    /// Four 32-bit ints in declaration order with 4-byte packing, so the managed layout matches the
    /// control's rectangle field for field; reordering or adding fields breaks marshaling.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    [Guid("105CD928-ED20-11D4-93AC-006008A7EED4")]
    public struct TeeRect
    {
        
        /// <summary>
        /// Left, Top, Right and Bottom are plain ints, and nothing enforces Left not exceeding
        /// Right or Top not exceeding Bottom.
        /// </summary>
        public int Left;
        
        public int Top;
        
        public int Right;
        
        public int Bottom;
    }
    
    /// <summary>
    /// Two sequential 32-bit ints; X must stay before Y so the layout matches the point the control
    /// exchanges.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    [Guid("FA0DD785-212A-11D6-9597-006008A7EED4")]
    public struct TeePoint2D
    {
        
        /// <summary>
        /// X is an int field with no range check, and Y follows it.
        /// </summary>
        public int X;
        
        public int Y;
    }
}
