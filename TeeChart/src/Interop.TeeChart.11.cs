/*
 * Declares managed views of the chart control's COM interfaces so that wrapper and program code
 * can compile against them and call through them. A cast of a COM object to any ComImport
 * interface here makes the runtime query the object for that interface's GUID. Members of the dual
 * interfaces are then reached through vtable slots in declaration order, or through their DispIds
 * for late-bound callers. The coclass interfaces join a default interface, and in some cases an
 * event interface, into one type, and they name the class that `new` creates. The event interfaces
 * that carry ComEventInterface pass handler subscription to the provider types named in that
 * attribute. The stdole block adds a picture interface with no members.
 */
namespace TeeChart
{
    using System.Runtime.InteropServices;


    /// <summary>
    /// Interfaces the other files name but that were declared nowhere. They hold only the members
    /// the wrappers and the program call. The GUIDs of the I* interfaces and the DispIds of their
    /// members were chosen for this build; the control's own are not in this repository. A coclass
    /// interface carries the GUID of its default interface.
    /// </summary>
    [ComImport, TypeLibType(((short)(4160))), Guid("64FF584F-1E50-4017-931E-A523E4F9A69A")]
    public interface IBarSeries { }

    /// <summary>
    /// None of these marker interfaces declares a member, so each is useful only as a type. A cast
    /// to one succeeds only if the COM object answers QueryInterface for its GUID; otherwise the
    /// runtime throws InvalidCastException.
    /// </summary>
    [ComImport, TypeLibType(((short)(4160))), Guid("02CAAA30-81B2-4769-92B8-3F90A7AA0104")]
    public interface IPieSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("09D147AE-BA46-42C4-B971-0F214B1130DB")]
    public interface ICustomSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("BEB8215E-45F2-4A89-9D99-7D8AC771A5B8")]
    public interface ICustomPolarSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("E535124F-6E7D-4BBF-84BF-26D0483617C0")]
    public interface ICustomToolAxis { }

    [ComImport, TypeLibType(((short)(4160))), Guid("3063EB97-B3E7-4D8F-B581-86A329787E2F")]
    public interface ICustomToolSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("9E47A8B0-6C3B-4FFB-B0F6-1F1968B4710F")]
    public interface IExportFormat { }

    [ComImport, TypeLibType(((short)(4160))), Guid("8C82E5C1-89DD-4560-AA63-12CCE7CF603E")]
    public interface ITeeShadow { }

    [ComImport, TypeLibType(((short)(4160))), Guid("A174766D-5144-49A9-930A-AF0A7837E181")]
    public interface ITeeShapePanel { }

    [ComImport, TypeLibType(((short)(4160))), Guid("16D729BA-AB51-4A62-BECC-AD33A66A5B24")]
    public interface IPieOtherSlice { }

    [ComImport, TypeLibType(((short)(4160))), Guid("721659C1-543A-4632-828A-1E55C7FB777D")]
    public interface IBarJoinSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("C6322A8B-AF79-41D7-8E3A-0642C2644E55")]
    public interface IBezierSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("3C4FA93E-3035-4E25-90A6-EBBE5466BDF8")]
    public interface IClockSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("EAAA4B7B-F185-42DF-922F-25EDF7FC4BC5")]
    public interface IFastLineSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("84295B0F-DE6F-4BC3-88A5-D0EE224C145B")]
    public interface IFunnelSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("23C2BB53-EEEF-45A6-BA3A-48CAF9C7C31C")]
    public interface IGanttSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("C6894347-1948-49CC-B93F-74CCA3D5268C")]
    public interface IHighLowSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("966333B0-0D3A-4B6A-A875-A413F68DB205")]
    public interface IHistogramSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("849CB816-AFE7-43A3-AA70-20097AF8C4D3")]
    public interface IHorizBarSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("16D38ABB-59E3-4794-AB40-5818179303A6")]
    public interface IPyramidSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("F366E6BB-0EF3-4058-917B-06833DA114B0")]
    public interface IRadarSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("4ECC63FE-21F2-44A1-8342-B09F32B2EDBE")]
    public interface IWaterfallSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("522A6AF9-1C45-4B0C-97E4-E890E1A98288")]
    public interface IWindRoseSeries { }

    [ComImport, TypeLibType(((short)(4160))), Guid("15E0106C-D78E-452B-B0B3-73B07AAE010E")]
    public interface IBollingerFunction { }

    [ComImport, TypeLibType(((short)(4160))), Guid("341B953B-92CC-4600-A5E0-4C59311DAEAD")]
    public interface IRMSFunction { }

    [ComImport, TypeLibType(((short)(4160))), Guid("2F6F1062-FDDE-4DEC-8DB4-7E4EF9FCCB39")]
    public interface IRSIFunction { }

    [ComImport, TypeLibType(((short)(4160))), Guid("B70CAB0C-9AFC-4F7E-A31A-D23FA0D6C103")]
    public interface ITeePreviewerOptions { }

    /// <summary>
    /// IAxis has no InterfaceType attribute, so the runtime treats it as dual. Its members follow
    /// the IUnknown and IDispatch slots in declaration order. The value 4160 is FDispatchable plus
    /// FDual from TypeLibTypeFlags. Adding or reordering members shifts every later slot.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("DE6B0D5A-1743-4E92-9476-6F8D834534AE")]
    public interface IAxis
    {
        /// <summary>
        /// By default a managed bool in a COM signature crosses as VARIANT_BOOL, so true travels as
        /// -1 and false as 0. The DispId sits on the property and on each accessor so that
        /// late-bound get and set resolve to the same id.
        /// </summary>
        [DispId(1)]
        bool AutomaticMaximum { [DispId(1)] get; [DispId(1)] [param: In()] set; }

        [DispId(2)]
        bool AutomaticMinimum { [DispId(2)] get; [DispId(2)] [param: In()] set; }

        [DispId(3)]
        double EndPosition { [DispId(3)] get; [DispId(3)] [param: In()] set; }

        [DispId(4)]
        double PositionPercent { [DispId(4)] get; [DispId(4)] [param: In()] set; }

        [DispId(5)]
        double StartPosition { [DispId(5)] get; [DispId(5)] [param: In()] set; }

        /// <summary>
        /// Title has only a getter. Callers change the axis title through the returned interface
        /// wrapper rather than by assigning a new title.
        /// </summary>
        [DispId(6)]
        IAxisTitle Title { [DispId(6)] get; }

        [DispId(7)]
        bool Visible { [DispId(7)] get; [DispId(7)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("509D778A-D710-4F7A-B59B-1257788CE972")]
    public interface IGradient
    {
        /// <summary>
        /// OLE_COLOR holds red in the low byte, then green, then blue. Pure red is therefore
        /// 0x000000FF and pure blue is 0x00FF0000. A value written in 0xRRGGBB order would show red
        /// and blue swapped.
        /// </summary>
        [DispId(1)]
        [ComAliasName("stdole.OLE_COLOR")] uint StartColor { [DispId(1)] get; [DispId(1)] [param: In()] set; }

        [DispId(2)]
        [ComAliasName("stdole.OLE_COLOR")] uint EndColor { [DispId(2)] get; [DispId(2)] [param: In()] set; }

        /// <summary>
        /// The enum crosses as its underlying integer, so the members of EGradientDirection must
        /// keep the numeric values that the control expects.
        /// </summary>
        [DispId(3)]
        EGradientDirection Direction { [DispId(3)] get; [DispId(3)] [param: In()] set; }

        [DispId(4)]
        bool Visible { [DispId(4)] get; [DispId(4)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("C61621E3-457E-4B8C-8C23-86C2DFA5014A")]
    public interface IPen
    {
        [DispId(1)]
        int Width { [DispId(1)] get; [DispId(1)] [param: In()] set; }

        [DispId(2)]
        EChartPenStyle Style { [DispId(2)] get; [DispId(2)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("CD40E45E-E191-4D8F-8203-18313907998A")]
    public interface IScroll
    {
        /// <summary>
        /// Enable takes an EChartScroll value rather than a bool, so scrolling is picked from that
        /// enum's members instead of being switched on or off.
        /// </summary>
        [DispId(1)]
        EChartScroll Enable { [DispId(1)] get; [DispId(1)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("243C0841-EE64-4FB6-919C-C43846721AAF")]
    public interface IPanel
    {
        /// <summary>
        /// The panel exposes its gradient only through a getter. To change the background fill,
        /// read Gradient and then set StartColor, EndColor, Direction or Visible on the returned
        /// object.
        /// </summary>
        [DispId(1)]
        IGradient Gradient { [DispId(1)] get; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("BC025590-5CEC-471C-86DD-187501FF0EFF")]
    public interface ILegend
    {
        [DispId(1)]
        bool Visible { [DispId(1)] get; [DispId(1)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("6572EE3F-6027-4444-8CDB-AAB820BD8D7C")]
    public interface IZoom
    {
        [DispId(1)]
        bool Animated { [DispId(1)] get; [DispId(1)] [param: In()] set; }
    }

    [ComImport]
    [TypeLibType(((short)(4160)))]
    [Guid("994C0BA5-95F8-4290-9025-C29F6A2A7141")]
    public interface ITitles
    {
        /// <summary>
        /// Text and Font are getters that return the title's string list and font objects, and
        /// edits go through those objects. Visible is the only member here that is set directly.
        /// </summary>
        [DispId(1)]
        IStrings Text { [DispId(1)] get; }

        [DispId(2)]
        ITeeFont Font { [DispId(2)] get; }

        [DispId(3)]
        bool Visible { [DispId(3)] get; [DispId(3)] [param: In()] set; }
    }

    /// <summary>
    /// Because of CoClass, `new TChart()` in C# creates an instance of TChartClass and returns it
    /// typed as TChart. One reference then reaches both the ITChart members and the events of
    /// ITChartEvents_Event.
    /// </summary>
    [ComImport, Guid("B6C10485-FB89-11D4-93C9-006008A7EED4"), CoClass(typeof(TChartClass))]
    public interface TChart : ITChart, ITChartEvents_Event { }

    /// <summary>
    /// TeeEditor, TeePreviewer, ChartEditorPanel, ChartGridNavigator and ChartPageNavigator have no
    /// event interface. Through these types their instances offer members but no events.
    /// </summary>
    [ComImport, Guid("B6C1052E-FB89-11D4-93C9-006008A7EED4"), CoClass(typeof(TeeEditorClass))]
    public interface TeeEditor : ITeeEditor { }

    [ComImport, Guid("B6C1052F-FB89-11D4-93C9-006008A7EED4"), CoClass(typeof(TeePreviewerClass))]
    public interface TeePreviewer : ITeePreviewer { }

    [ComImport, Guid("B6C1052A-FB89-11D4-93C9-006008A7EED4"), CoClass(typeof(TeeCommanderClass))]
    public interface TeeCommander : ITeeCommander, ITeeCommanderEvents_Event { }

    [ComImport, Guid("B6C1052B-FB89-11D4-93C9-006008A7EED4"), CoClass(typeof(TeeListBoxClass))]
    public interface TeeListBox : ITeeListBox, ITeeListBoxEvents_Event { }

    [ComImport, Guid("252A62F5-0C94-48E0-90AD-7B64200E53C1"), CoClass(typeof(TeePreviewPanelClass))]
    public interface TeePreviewPanel : ITeePreviewPanel, ITeePreviewPanelEvents_Event { }

    [ComImport, Guid("8A48BA34-FA69-4168-A477-026F96344C49"), CoClass(typeof(ChartEditorPanelClass))]
    public interface ChartEditorPanel : IChartEditorPanel { }

    [ComImport, Guid("FD15F1C9-69D8-4FAE-9A96-DD2E0B88DDD4"), CoClass(typeof(ChartGridClass))]
    public interface ChartGrid : IChartGrid, IChartGridEvents_Event { }

    [ComImport, Guid("9A52F188-2664-4615-B199-B9AA9AD22861"), CoClass(typeof(ChartGridNavigatorClass))]
    public interface ChartGridNavigator : IChartGridNavigator { }

    [ComImport, Guid("32268BD8-C0D1-473D-A13C-65AB4A58397B"), CoClass(typeof(ChartPageNavigatorClass))]
    public interface ChartPageNavigator : IChartPageNavigator { }

    /// <summary>
    /// ComVisible(false) keeps this interface out of what COM sees, and TypeLibType 16 is the
    /// FHidden flag. The interface lets managed code subscribe by name to the chart's events.
    /// </summary>
    [ComVisible(false)]
    [TypeLibType(((short)(16)))]
    public interface ITChartEvents_Event
    {
        event ITChartEvents_OnAfterDrawEventHandler OnAfterDraw;
        event ITChartEvents_OnAllowScrollEventHandler OnAllowScroll;
        event ITChartEvents_OnBeforeDrawAxesEventHandler OnBeforeDrawAxes;
        event ITChartEvents_OnBeforeDrawChartEventHandler OnBeforeDrawChart;
        event ITChartEvents_OnBeforeDrawSeriesEventHandler OnBeforeDrawSeries;
        event ITChartEvents_OnCalendarSeriesChangeEventHandler OnCalendarSeriesChange;
        event ITChartEvents_OnClickEventHandler OnClick;
        event ITChartEvents_OnClickAxisEventHandler OnClickAxis;
        event ITChartEvents_OnClickBackgroundEventHandler OnClickBackground;
        event ITChartEvents_OnClickLegendEventHandler OnClickLegend;
        event ITChartEvents_OnClickSeriesEventHandler OnClickSeries;
        event ITChartEvents_OnCursorToolChangeEventHandler OnCursorToolChange;
        event ITChartEvents_OnDatabaseRecordEventHandler OnDatabaseRecord;
        event ITChartEvents_OnDblClickEventHandler OnDblClick;
        event ITChartEvents_OnDragDropEventHandler OnDragDrop;
        event ITChartEvents_OnDragOverEventHandler OnDragOver;
        event ITChartEvents_OnDrawLineToolDraggedLineEventHandler OnDrawLineToolDraggedLine;
        event ITChartEvents_OnDrawLineToolLineDragEventHandler OnDrawLineToolLineDrag;
        event ITChartEvents_OnDrawLineToolNewLineEventHandler OnDrawLineToolNewLine;
        event ITChartEvents_OnDrawLineToolSelectLineEventHandler OnDrawLineToolSelectLine;
        event ITChartEvents_OnEndDragEventHandler OnEndDrag;
        event ITChartEvents_OnEnterEventHandler OnEnter;
        event ITChartEvents_OnExitEventHandler OnExit;
        event ITChartEvents_OnGetAxisLabelEventHandler OnGetAxisLabel;
        event ITChartEvents_OnGetLegendPosEventHandler OnGetLegendPos;
        event ITChartEvents_OnGetLegendRectEventHandler OnGetLegendRect;
        event ITChartEvents_OnGetLegendTextEventHandler OnGetLegendText;
        event ITChartEvents_OnGetNextAxisLabelEventHandler OnGetNextAxisLabel;
        event ITChartEvents_OnGetSeriesContourLevelEventHandler OnGetSeriesContourLevel;
        event ITChartEvents_OnGetSeriesMarkEventHandler OnGetSeriesMark;
        event ITChartEvents_OnGetSeriesPointerStyleEventHandler OnGetSeriesPointerStyle;
        event ITChartEvents_OnMarkTipToolGetTextEventHandler OnMarkTipToolGetText;
        event ITChartEvents_OnMouseDownEventHandler OnMouseDown;
        event ITChartEvents_OnMouseMoveEventHandler OnMouseMove;
        event ITChartEvents_OnMouseUpEventHandler OnMouseUp;
        event ITChartEvents_OnNearestToolChangeEventHandler OnNearestToolChange;
        event ITChartEvents_OnPageChangeEventHandler OnPageChange;
        event ITChartEvents_OnResizeEventHandler OnResize;
        event ITChartEvents_OnScrollEventHandler OnScroll;
        event ITChartEvents_OnSeriesAfterDrawValuesEventHandler OnSeriesAfterDrawValues;
        event ITChartEvents_OnSeriesBeforeAddEventHandler OnSeriesBeforeAdd;
        event ITChartEvents_OnSeriesBeforeDrawValuesEventHandler OnSeriesBeforeDrawValues;
        event ITChartEvents_OnStartDragEventHandler OnStartDrag;
        event ITChartEvents_OnTimerEventHandler OnTimer;
        event ITChartEvents_OnUndoZoomEventHandler OnUndoZoom;
        event ITChartEvents_OnZoomEventHandler OnZoom;
    }

    /// <summary>
    /// ComEventInterface names the source interface ITeeCommanderEvents and a provider class. The
    /// runtime routes each += and -= on OnEditedChart to that provider.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(ITeeCommanderEvents), typeof(ITeeCommanderEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    public interface ITeeCommanderEvents_Event
    {
        event ITeeCommanderEvents_OnEditedChartEventHandler OnEditedChart;
    }

    [ComVisible(false)]
    [ComEventInterface(typeof(ITeeListBoxEvents), typeof(ITeeListBoxEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    public interface ITeeListBoxEvents_Event
    {
        event ITeeListBoxEvents_OnDblClickSeriesEventHandler OnDblClickSeries;
    }

    [ComVisible(false)]
    [ComEventInterface(typeof(ITeePreviewPanelEvents), typeof(ITeePreviewPanelEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    public interface ITeePreviewPanelEvents_Event
    {
        event ITeePreviewPanelEvents_OnChangeMarginsEventHandler OnChangeMargins;
    }

    [ComVisible(false)]
    [ComEventInterface(typeof(IChartGridEvents), typeof(IChartGridEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    public interface IChartGridEvents_Event
    {
        /// <summary>
        /// The handler delegate takes no arguments, which matches the parameterless OnClick with
        /// DispId 1 on IChartGridEvents. A click therefore reports only that it happened, with no
        /// position or cell.
        /// </summary>
        event IChartGridEvents_OnClickEventHandler OnClick;
    }
}

namespace stdole
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// IPicture is IDispatch-only and declares no members. References to it can be held and passed
    /// along, but C# code cannot call into it through this declaration.
    /// </summary>
    [ComImport]
    [Guid("7BF80980-BF32-101A-8BBB-00AA00300CAB")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IPicture
    {
    }
}
