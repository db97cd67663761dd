/*
 * Wraps a chart COM object, created at run time by its ProgId, in a Windows Forms UserControl and
 * exposes its members and events as .NET ones. The constructor creates the object and docks it
 * inside the control when it is also a Control. It then calls CreateSink, which subscribes one
 * AxTChartEventMulticaster to the chart's events. The chart's properties and methods go through
 * the Ocx helper, which returns the chart object or throws when creation failed. Each chart
 * callback reaches the multicaster, which packs its arguments into an event object, raises the
 * matching event on the owning AxTChart, and copies any ref arguments back so handlers can change
 * what the chart receives.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace AxTeeChart
{
    /// <summary>
    /// Host of the chart control. Unlike its siblings it is a plain control, not an AxHost: the
    /// chart is created with CreateObject by its ProgId and docked inside, and its events come
    /// through TeeChart.ITChartEvents_Event. OcxState, ContainingControl and BeginInit/EndInit are
    /// kept for the designer code; they change nothing.
    /// </summary>
    [DesignTimeVisible(true)]
    public class AxTChart : UserControl, ISupportInitialize
    {
        /// <summary>
        /// Stays null when the chart cannot be created. Every member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        private TeeChart.ITChart ocx;

        /// <summary>
        /// Set only by CreateSink, and only when the chart object implements the event interface;
        /// otherwise it stays null. It holds the object whose methods are attached to the chart's
        /// events, and that object keeps a reference back to this control.
        /// </summary>
        private AxTChartEventMulticaster eventMulticaster;

        /// <summary>
        /// Creation, placement and event subscription happen in that order. When the constructor
        /// returns, the control is either wired to a chart or holds no chart at all, and no later
        /// call retries creation.
        /// </summary>
        public AxTChart()
        {
            // Any exception here is swallowed and leaves ocx null. That covers an unregistered
            // ProgId and an object that does not implement ITChart, which makes the cast throw.
            // The control still constructs, and the failure only shows when a chart member is
            // used.
            try
            {
                // The empty second argument names no remote server, so the object is created on
                // the local machine.
                ocx = (TeeChart.ITChart)Interaction.CreateObject("TeeChart.TChart", "");
            }
            catch (Exception)
            {
            }
            // The 'as' cast yields null both when creation failed and when the created object is
            // not a Windows Forms Control. In either case nothing is added and the host stays
            // empty.
            Control chart = ocx as Control;
            if (chart != null)
            {
                // Fill makes the chart follow the host's size, so resizing the AxTChart resizes
                // the chart without extra layout code.
                chart.Dock = DockStyle.Fill;
                Controls.Add(chart);
            }
            // This is called even when ocx is null, because CreateSink checks for that itself. It
            // is virtual and called from the constructor, so an override in a derived class runs
            // before that class's own constructor body.
            CreateSink();
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl { get; set; }

        /// <summary>
        /// Both initialization bodies are empty. Designer-generated code may call them in any order
        /// or nest them without any effect on the chart, which is already created and subscribed by
        /// then.
        /// </summary>
        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

        /// <summary>
        /// Every chart property and method below uses this guard. It returns the chart object when
        /// creation succeeded. Otherwise it throws, passing the calling member's name and whether
        /// the call was a property get or a method invoke, so a failed creation surfaces at first
        /// use rather than in the constructor.
        /// </summary>
        private TeeChart.ITChart Ocx(string name, AxHost.ActiveXInvokeKind kind)
        {
            // The cast to object makes this a plain reference test on the interface variable.
            if ((object)ocx == null)
            {
                // For example, reading Legend on a control whose chart could not be created throws
                // here with the name "Legend" and the kind PropertyGet.
                throw new AxHost.InvalidActiveXStateException(name, kind);
            }
            return ocx;
        }

        /// <summary>
        /// The seven properties from here on are read-only and hidden from the property grid and
        /// from designer serialization. Each getter asks the chart for the sub-object on every
        /// read, and nothing is cached in this control.
        /// </summary>
        [DispId(1)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.IAxes Axis
        {
            get { return Ocx("Axis", AxHost.ActiveXInvokeKind.PropertyGet).Axis; }
        }

        [DispId(2)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.ICanvas Canvas
        {
            get { return Ocx("Canvas", AxHost.ActiveXInvokeKind.PropertyGet).Canvas; }
        }

        [DispId(3)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.ITitles Header
        {
            get { return Ocx("Header", AxHost.ActiveXInvokeKind.PropertyGet).Header; }
        }

        [DispId(4)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.ILegend Legend
        {
            get { return Ocx("Legend", AxHost.ActiveXInvokeKind.PropertyGet).Legend; }
        }

        [DispId(5)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.IPanel Panel
        {
            get { return Ocx("Panel", AxHost.ActiveXInvokeKind.PropertyGet).Panel; }
        }

        [DispId(6)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.IScroll Scroll
        {
            get { return Ocx("Scroll", AxHost.ActiveXInvokeKind.PropertyGet).Scroll; }
        }

        [DispId(7)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TeeChart.IZoom Zoom
        {
            get { return Ocx("Zoom", AxHost.ActiveXInvokeKind.PropertyGet).Zoom; }
        }

        /// <summary>
        /// Unlike the other forwarded methods, this one carries no DispId attribute. Like them, it
        /// throws InvalidActiveXStateException when no chart exists.
        /// </summary>
        public virtual void AboutBox()
        {
            Ocx("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke).AboutBox();
        }

        /// <summary>
        /// Returns the chart's integer result unchanged. No index passed to the series methods
        /// below is range-checked in this class, so the chart alone decides what an out-of-range
        /// index does.
        /// </summary>
        [DispId(28)]
        public virtual int AddSeries(TeeChart.ESeriesClass seriesClass)
        {
            return Ocx("AddSeries", AxHost.ActiveXInvokeKind.MethodInvoke).AddSeries(seriesClass);
        }

        [DispId(29)]
        public virtual void ChangeSeriesType(int seriesIndex, TeeChart.ESeriesClass newSeriesType)
        {
            Ocx("ChangeSeriesType", AxHost.ActiveXInvokeKind.MethodInvoke).ChangeSeriesType(seriesIndex, newSeriesType);
        }

        [DispId(30)]
        public virtual int CloneSeries(int sourceSeriesIndex)
        {
            return Ocx("CloneSeries", AxHost.ActiveXInvokeKind.MethodInvoke).CloneSeries(sourceSeriesIndex);
        }

        [DispId(31)]
        public virtual void Draw(int dC, int left, int top, int right, int bottom)
        {
            // The device-context value and the four edge coordinates go to the chart as plain
            // ints, with no conversion or validation here.
            Ocx("Draw", AxHost.ActiveXInvokeKind.MethodInvoke).Draw(dC, left, top, right, bottom);
        }

        [DispId(32)]
        public virtual void ExchangeSeries(int series1, int series2)
        {
            Ocx("ExchangeSeries", AxHost.ActiveXInvokeKind.MethodInvoke).ExchangeSeries(series1, series2);
        }

        [DispId(33)]
        public virtual double GetDateTimeStep(TeeChart.EDateTimeStep dateTimeStep)
        {
            return Ocx("GetDateTimeStep", AxHost.ActiveXInvokeKind.MethodInvoke).GetDateTimeStep(dateTimeStep);
        }

        [DispId(34)]
        public virtual uint GetFreeSeriesColor(bool checkBackgroundColor)
        {
            return Ocx("GetFreeSeriesColor", AxHost.ActiveXInvokeKind.MethodInvoke).GetFreeSeriesColor(checkBackgroundColor);
        }

        [DispId(35)]
        public virtual TeeChart.ISeries GetLabelsSeries(TeeChart.EAxisType destAxis)
        {
            return Ocx("GetLabelsSeries", AxHost.ActiveXInvokeKind.MethodInvoke).GetLabelsSeries(destAxis);
        }

        [DispId(36)]
        public virtual bool IsFreeSeriesColor(uint aColor, bool checkBackgroundColor)
        {
            return Ocx("IsFreeSeriesColor", AxHost.ActiveXInvokeKind.MethodInvoke).IsFreeSeriesColor(aColor, checkBackgroundColor);
        }

        [DispId(37)]
        public virtual void RemoveAllSeries()
        {
            Ocx("RemoveAllSeries", AxHost.ActiveXInvokeKind.MethodInvoke).RemoveAllSeries();
        }

        [DispId(38)]
        public virtual void RemoveSeries(int seriesIndex)
        {
            Ocx("RemoveSeries", AxHost.ActiveXInvokeKind.MethodInvoke).RemoveSeries(seriesIndex);
        }

        [DispId(39)]
        public virtual void Repaint()
        {
            Ocx("Repaint", AxHost.ActiveXInvokeKind.MethodInvoke).Repaint();
        }

        [DispId(40)]
        public virtual string SeriesTitleLegend(int aSeriesIndex)
        {
            return Ocx("SeriesTitleLegend", AxHost.ActiveXInvokeKind.MethodInvoke).SeriesTitleLegend(aSeriesIndex);
        }

        /// <summary>
        /// When the caller omits the argument, the default of -1 is forwarded as is; this class
        /// gives it no meaning of its own.
        /// </summary>
        [DispId(41)]
        public virtual void ShowEditor(int seriesIndex = -1)
        {
            Ocx("ShowEditor", AxHost.ActiveXInvokeKind.MethodInvoke).ShowEditor(seriesIndex);
        }

        [DispId(42)]
        public virtual void StopMouse()
        {
            Ocx("StopMouse", AxHost.ActiveXInvokeKind.MethodInvoke).StopMouse();
        }

        [DispId(46)]
        public virtual void EditOneSeries(int seriesIndex)
        {
            Ocx("EditOneSeries", AxHost.ActiveXInvokeKind.MethodInvoke).EditOneSeries(seriesIndex);
        }

        [DispId(50)]
        public virtual void ChartRect(int left, int top, int right, int bottom)
        {
            Ocx("ChartRect", AxHost.ActiveXInvokeKind.MethodInvoke).ChartRect(left, top, right, bottom);
        }

        [DispId(55)]
        public virtual void ClearChart()
        {
            Ocx("ClearChart", AxHost.ActiveXInvokeKind.MethodInvoke).ClearChart();
        }

        /// <summary>
        /// In source order the DispIds here run 50, 55, 54, 56. The attribute values, not the order
        /// of declaration, tie each member to its dispatch identifier.
        /// </summary>
        [DispId(54)]
        public virtual void RefreshData()
        {
            Ocx("RefreshData", AxHost.ActiveXInvokeKind.MethodInvoke).RefreshData();
        }

        [DispId(56)]
        public virtual TeeChart.ISeries Series(int seriesIndex)
        {
            // Each call asks the chart again for the series object at that index; this control
            // keeps no copy.
            return Ocx("Series", AxHost.ActiveXInvokeKind.MethodInvoke).Series(seriesIndex);
        }

        /// <summary>
        /// Each chart event below comes as a pair: a public event that user code subscribes to, and
        /// an internal Raise method that the multicaster calls. These events are separate from the
        /// UserControl's own Click, Resize and similar events. They fire only when the chart
        /// reports them through the subscriptions made in CreateSink.
        /// </summary>
        public event EventHandler OnAfterDraw;
        /// <summary>
        /// The null test skips the call when nobody has subscribed. With several handlers, all of
        /// them run in subscription order on the same event object, so its fields after the last
        /// handler are what the multicaster copies back.
        /// </summary>
        internal void RaiseOnOnAfterDraw(object sender, EventArgs e) { if (OnAfterDraw != null) OnAfterDraw(sender, e); }

        /// <summary>
        /// OnAllowScroll handlers get an event object whose fields start at the chart's values.
        /// Edits they make flow back through the multicaster method of the same name.
        /// </summary>
        public event ITChartEvents_OnAllowScrollEventHandler OnAllowScroll;
        internal void RaiseOnOnAllowScroll(object sender, ITChartEvents_OnAllowScrollEvent e) { if (OnAllowScroll != null) OnAllowScroll(sender, e); }

        public event EventHandler OnBeforeDrawAxes;
        internal void RaiseOnOnBeforeDrawAxes(object sender, EventArgs e) { if (OnBeforeDrawAxes != null) OnBeforeDrawAxes(sender, e); }

        public event EventHandler OnBeforeDrawChart;
        internal void RaiseOnOnBeforeDrawChart(object sender, EventArgs e) { if (OnBeforeDrawChart != null) OnBeforeDrawChart(sender, e); }

        public event EventHandler OnBeforeDrawSeries;
        internal void RaiseOnOnBeforeDrawSeries(object sender, EventArgs e) { if (OnBeforeDrawSeries != null) OnBeforeDrawSeries(sender, e); }

        public event ITChartEvents_OnCalendarSeriesChangeEventHandler OnCalendarSeriesChange;
        internal void RaiseOnOnCalendarSeriesChange(object sender, ITChartEvents_OnCalendarSeriesChangeEvent e) { if (OnCalendarSeriesChange != null) OnCalendarSeriesChange(sender, e); }

        public event EventHandler OnClick;
        internal void RaiseOnOnClick(object sender, EventArgs e) { if (OnClick != null) OnClick(sender, e); }

        public event ITChartEvents_OnClickAxisEventHandler OnClickAxis;
        internal void RaiseOnOnClickAxis(object sender, ITChartEvents_OnClickAxisEvent e) { if (OnClickAxis != null) OnClickAxis(sender, e); }

        public event ITChartEvents_OnClickBackgroundEventHandler OnClickBackground;
        internal void RaiseOnOnClickBackground(object sender, ITChartEvents_OnClickBackgroundEvent e) { if (OnClickBackground != null) OnClickBackground(sender, e); }

        public event ITChartEvents_OnClickLegendEventHandler OnClickLegend;
        internal void RaiseOnOnClickLegend(object sender, ITChartEvents_OnClickLegendEvent e) { if (OnClickLegend != null) OnClickLegend(sender, e); }

        public event ITChartEvents_OnClickSeriesEventHandler OnClickSeries;
        internal void RaiseOnOnClickSeries(object sender, ITChartEvents_OnClickSeriesEvent e) { if (OnClickSeries != null) OnClickSeries(sender, e); }

        public event ITChartEvents_OnCursorToolChangeEventHandler OnCursorToolChange;
        internal void RaiseOnOnCursorToolChange(object sender, ITChartEvents_OnCursorToolChangeEvent e) { if (OnCursorToolChange != null) OnCursorToolChange(sender, e); }

        public event ITChartEvents_OnDatabaseRecordEventHandler OnDatabaseRecord;
        internal void RaiseOnOnDatabaseRecord(object sender, ITChartEvents_OnDatabaseRecordEvent e) { if (OnDatabaseRecord != null) OnDatabaseRecord(sender, e); }

        public event EventHandler OnDblClick;
        internal void RaiseOnOnDblClick(object sender, EventArgs e) { if (OnDblClick != null) OnDblClick(sender, e); }

        public event ITChartEvents_OnDragDropEventHandler OnDragDrop;
        internal void RaiseOnOnDragDrop(object sender, ITChartEvents_OnDragDropEvent e) { if (OnDragDrop != null) OnDragDrop(sender, e); }

        public event ITChartEvents_OnDragOverEventHandler OnDragOver;
        internal void RaiseOnOnDragOver(object sender, ITChartEvents_OnDragOverEvent e) { if (OnDragOver != null) OnDragOver(sender, e); }

        public event EventHandler OnDrawLineToolDraggedLine;
        internal void RaiseOnOnDrawLineToolDraggedLine(object sender, EventArgs e) { if (OnDrawLineToolDraggedLine != null) OnDrawLineToolDraggedLine(sender, e); }

        public event EventHandler OnDrawLineToolLineDrag;
        internal void RaiseOnOnDrawLineToolLineDrag(object sender, EventArgs e) { if (OnDrawLineToolLineDrag != null) OnDrawLineToolLineDrag(sender, e); }

        public event EventHandler OnDrawLineToolNewLine;
        internal void RaiseOnOnDrawLineToolNewLine(object sender, EventArgs e) { if (OnDrawLineToolNewLine != null) OnDrawLineToolNewLine(sender, e); }

        public event EventHandler OnDrawLineToolSelectLine;
        internal void RaiseOnOnDrawLineToolSelectLine(object sender, EventArgs e) { if (OnDrawLineToolSelectLine != null) OnDrawLineToolSelectLine(sender, e); }

        public event ITChartEvents_OnEndDragEventHandler OnEndDrag;
        internal void RaiseOnOnEndDrag(object sender, ITChartEvents_OnEndDragEvent e) { if (OnEndDrag != null) OnEndDrag(sender, e); }

        public event EventHandler OnEnter;
        internal void RaiseOnOnEnter(object sender, EventArgs e) { if (OnEnter != null) OnEnter(sender, e); }

        public event EventHandler OnExit;
        internal void RaiseOnOnExit(object sender, EventArgs e) { if (OnExit != null) OnExit(sender, e); }

        public event ITChartEvents_OnGetAxisLabelEventHandler OnGetAxisLabel;
        internal void RaiseOnOnGetAxisLabel(object sender, ITChartEvents_OnGetAxisLabelEvent e) { if (OnGetAxisLabel != null) OnGetAxisLabel(sender, e); }

        public event ITChartEvents_OnGetLegendPosEventHandler OnGetLegendPos;
        internal void RaiseOnOnGetLegendPos(object sender, ITChartEvents_OnGetLegendPosEvent e) { if (OnGetLegendPos != null) OnGetLegendPos(sender, e); }

        public event ITChartEvents_OnGetLegendRectEventHandler OnGetLegendRect;
        internal void RaiseOnOnGetLegendRect(object sender, ITChartEvents_OnGetLegendRectEvent e) { if (OnGetLegendRect != null) OnGetLegendRect(sender, e); }

        public event ITChartEvents_OnGetLegendTextEventHandler OnGetLegendText;
        internal void RaiseOnOnGetLegendText(object sender, ITChartEvents_OnGetLegendTextEvent e) { if (OnGetLegendText != null) OnGetLegendText(sender, e); }

        public event ITChartEvents_OnGetNextAxisLabelEventHandler OnGetNextAxisLabel;
        internal void RaiseOnOnGetNextAxisLabel(object sender, ITChartEvents_OnGetNextAxisLabelEvent e) { if (OnGetNextAxisLabel != null) OnGetNextAxisLabel(sender, e); }

        public event ITChartEvents_OnGetSeriesContourLevelEventHandler OnGetSeriesContourLevel;
        internal void RaiseOnOnGetSeriesContourLevel(object sender, ITChartEvents_OnGetSeriesContourLevelEvent e) { if (OnGetSeriesContourLevel != null) OnGetSeriesContourLevel(sender, e); }

        public event ITChartEvents_OnGetSeriesMarkEventHandler OnGetSeriesMark;
        internal void RaiseOnOnGetSeriesMark(object sender, ITChartEvents_OnGetSeriesMarkEvent e) { if (OnGetSeriesMark != null) OnGetSeriesMark(sender, e); }

        public event ITChartEvents_OnGetSeriesPointerStyleEventHandler OnGetSeriesPointerStyle;
        internal void RaiseOnOnGetSeriesPointerStyle(object sender, ITChartEvents_OnGetSeriesPointerStyleEvent e) { if (OnGetSeriesPointerStyle != null) OnGetSeriesPointerStyle(sender, e); }

        public event ITChartEvents_OnMarkTipToolGetTextEventHandler OnMarkTipToolGetText;
        internal void RaiseOnOnMarkTipToolGetText(object sender, ITChartEvents_OnMarkTipToolGetTextEvent e) { if (OnMarkTipToolGetText != null) OnMarkTipToolGetText(sender, e); }

        /// <summary>
        /// The three mouse events carry the button, shift state and coordinates as the chart
        /// reports them. They are not the Control.MouseDown family and do not use MouseEventArgs.
        /// </summary>
        public event ITChartEvents_OnMouseDownEventHandler OnMouseDown;
        internal void RaiseOnOnMouseDown(object sender, ITChartEvents_OnMouseDownEvent e) { if (OnMouseDown != null) OnMouseDown(sender, e); }

        public event ITChartEvents_OnMouseMoveEventHandler OnMouseMove;
        internal void RaiseOnOnMouseMove(object sender, ITChartEvents_OnMouseMoveEvent e) { if (OnMouseMove != null) OnMouseMove(sender, e); }

        public event ITChartEvents_OnMouseUpEventHandler OnMouseUp;
        internal void RaiseOnOnMouseUp(object sender, ITChartEvents_OnMouseUpEvent e) { if (OnMouseUp != null) OnMouseUp(sender, e); }

        public event EventHandler OnNearestToolChange;
        internal void RaiseOnOnNearestToolChange(object sender, EventArgs e) { if (OnNearestToolChange != null) OnNearestToolChange(sender, e); }

        public event EventHandler OnPageChange;
        internal void RaiseOnOnPageChange(object sender, EventArgs e) { if (OnPageChange != null) OnPageChange(sender, e); }

        public event EventHandler OnResize;
        internal void RaiseOnOnResize(object sender, EventArgs e) { if (OnResize != null) OnResize(sender, e); }

        public event EventHandler OnScroll;
        internal void RaiseOnOnScroll(object sender, EventArgs e) { if (OnScroll != null) OnScroll(sender, e); }

        public event ITChartEvents_OnSeriesAfterDrawValuesEventHandler OnSeriesAfterDrawValues;
        internal void RaiseOnOnSeriesAfterDrawValues(object sender, ITChartEvents_OnSeriesAfterDrawValuesEvent e) { if (OnSeriesAfterDrawValues != null) OnSeriesAfterDrawValues(sender, e); }

        public event ITChartEvents_OnSeriesBeforeAddEventHandler OnSeriesBeforeAdd;
        internal void RaiseOnOnSeriesBeforeAdd(object sender, ITChartEvents_OnSeriesBeforeAddEvent e) { if (OnSeriesBeforeAdd != null) OnSeriesBeforeAdd(sender, e); }

        public event ITChartEvents_OnSeriesBeforeDrawValuesEventHandler OnSeriesBeforeDrawValues;
        internal void RaiseOnOnSeriesBeforeDrawValues(object sender, ITChartEvents_OnSeriesBeforeDrawValuesEvent e) { if (OnSeriesBeforeDrawValues != null) OnSeriesBeforeDrawValues(sender, e); }

        public event EventHandler OnStartDrag;
        internal void RaiseOnOnStartDrag(object sender, EventArgs e) { if (OnStartDrag != null) OnStartDrag(sender, e); }

        public event EventHandler OnTimer;
        internal void RaiseOnOnTimer(object sender, EventArgs e) { if (OnTimer != null) OnTimer(sender, e); }

        public event EventHandler OnUndoZoom;
        internal void RaiseOnOnUndoZoom(object sender, EventArgs e) { if (OnUndoZoom != null) OnUndoZoom(sender, e); }

        public event EventHandler OnZoom;
        internal void RaiseOnOnZoom(object sender, EventArgs e) { if (OnZoom != null) OnZoom(sender, e); }

        /// <summary>
        /// Subscribes the multicaster to the chart's events; a chart without them raises none.
        /// </summary>
        protected virtual void CreateSink()
        {
            // The cast gives null when ocx is null or when the object lacks the event interface.
            // The method then returns with eventMulticaster still null, the Raise methods are
            // never called, and no chart event on this control fires.
            TeeChart.ITChartEvents_Event events = ocx as TeeChart.ITChartEvents_Event;
            if (events == null)
            {
                return;
            }
            // One multicaster serves all events. It is stored in a field so this control keeps a
            // reference to the instance that the chart's delegates point at.
            eventMulticaster = new AxTChartEventMulticaster(this);
            // Each line attaches one multicaster method to the chart event of the same name.
            // Adding an event takes three matching edits: a public event with its Raise method, a
            // multicaster method, and a line here. Without the line here, the new event stays
            // silent.
            events.OnAfterDraw += eventMulticaster.OnAfterDraw;
            events.OnAllowScroll += eventMulticaster.OnAllowScroll;
            events.OnBeforeDrawAxes += eventMulticaster.OnBeforeDrawAxes;
            events.OnBeforeDrawChart += eventMulticaster.OnBeforeDrawChart;
            events.OnBeforeDrawSeries += eventMulticaster.OnBeforeDrawSeries;
            events.OnCalendarSeriesChange += eventMulticaster.OnCalendarSeriesChange;
            events.OnClick += eventMulticaster.OnClick;
            events.OnClickAxis += eventMulticaster.OnClickAxis;
            events.OnClickBackground += eventMulticaster.OnClickBackground;
            events.OnClickLegend += eventMulticaster.OnClickLegend;
            events.OnClickSeries += eventMulticaster.OnClickSeries;
            events.OnCursorToolChange += eventMulticaster.OnCursorToolChange;
            events.OnDatabaseRecord += eventMulticaster.OnDatabaseRecord;
            events.OnDblClick += eventMulticaster.OnDblClick;
            events.OnDragDrop += eventMulticaster.OnDragDrop;
            events.OnDragOver += eventMulticaster.OnDragOver;
            events.OnDrawLineToolDraggedLine += eventMulticaster.OnDrawLineToolDraggedLine;
            events.OnDrawLineToolLineDrag += eventMulticaster.OnDrawLineToolLineDrag;
            events.OnDrawLineToolNewLine += eventMulticaster.OnDrawLineToolNewLine;
            events.OnDrawLineToolSelectLine += eventMulticaster.OnDrawLineToolSelectLine;
            events.OnEndDrag += eventMulticaster.OnEndDrag;
            events.OnEnter += eventMulticaster.OnEnter;
            events.OnExit += eventMulticaster.OnExit;
            events.OnGetAxisLabel += eventMulticaster.OnGetAxisLabel;
            events.OnGetLegendPos += eventMulticaster.OnGetLegendPos;
            events.OnGetLegendRect += eventMulticaster.OnGetLegendRect;
            events.OnGetLegendText += eventMulticaster.OnGetLegendText;
            events.OnGetNextAxisLabel += eventMulticaster.OnGetNextAxisLabel;
            events.OnGetSeriesContourLevel += eventMulticaster.OnGetSeriesContourLevel;
            events.OnGetSeriesMark += eventMulticaster.OnGetSeriesMark;
            events.OnGetSeriesPointerStyle += eventMulticaster.OnGetSeriesPointerStyle;
            events.OnMarkTipToolGetText += eventMulticaster.OnMarkTipToolGetText;
            events.OnMouseDown += eventMulticaster.OnMouseDown;
            events.OnMouseMove += eventMulticaster.OnMouseMove;
            events.OnMouseUp += eventMulticaster.OnMouseUp;
            events.OnNearestToolChange += eventMulticaster.OnNearestToolChange;
            events.OnPageChange += eventMulticaster.OnPageChange;
            events.OnResize += eventMulticaster.OnResize;
            events.OnScroll += eventMulticaster.OnScroll;
            events.OnSeriesAfterDrawValues += eventMulticaster.OnSeriesAfterDrawValues;
            events.OnSeriesBeforeAdd += eventMulticaster.OnSeriesBeforeAdd;
            events.OnSeriesBeforeDrawValues += eventMulticaster.OnSeriesBeforeDrawValues;
            events.OnStartDrag += eventMulticaster.OnStartDrag;
            events.OnTimer += eventMulticaster.OnTimer;
            events.OnUndoZoom += eventMulticaster.OnUndoZoom;
            events.OnZoom += eventMulticaster.OnZoom;
        }
    }

    /// <summary>
    /// Receives the chart's events and raises them on the owning AxTChart as .NET events.
    /// </summary>
    public class AxTChartEventMulticaster : TeeChart.ITChartEvents
    {
        /// <summary>
        /// This control's Raise methods are called, and it is also passed as sender, so handlers
        /// see the AxTChart, not the COM object, as the source. It must be non-null, because every
        /// callback dereferences it.
        /// </summary>
        private AxTChart parent;

        /// <summary>
        /// CreateSink constructs it with the control that owns it. The parent is fixed for the
        /// multicaster's lifetime.
        /// </summary>
        public AxTChartEventMulticaster(AxTChart parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Callbacks without arguments build a fresh EventArgs on each call. Nothing a handler does
        /// with it reaches the chart.
        /// </summary>
        public virtual void OnAfterDraw()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnAfterDraw(parent, e);
        }

        /// <summary>
        /// The ref parameters make this a two-way event. The chart's current values are copied into
        /// the event object, handlers may change them, and the possibly changed values are written
        /// back before control returns to the chart.
        /// </summary>
        public virtual void OnAllowScroll(TeeChart.EAxisType axis, ref double aMin, ref double aMax, ref bool allowScroll)
        {
            // For example, the chart passes aMin 0, aMax 100 and allowScroll true, and a handler
            // sets e.aMax to 50 and e.allowScroll to false. The chart then receives 0, 50 and
            // false. With no handler, all three values go back unchanged.
            ITChartEvents_OnAllowScrollEvent e = new ITChartEvents_OnAllowScrollEvent(axis, aMin, aMax, allowScroll);
            parent.RaiseOnOnAllowScroll(parent, e);
            // These write-backs must follow the Raise call. If they ran before it, handlers' edits
            // would be lost and the chart would always get its own values back.
            aMin = e.aMin;
            aMax = e.aMax;
            allowScroll = e.allowScroll;
        }

        public virtual void OnBeforeDrawAxes()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnBeforeDrawAxes(parent, e);
        }

        public virtual void OnBeforeDrawChart()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnBeforeDrawChart(parent, e);
        }

        public virtual void OnBeforeDrawSeries()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnBeforeDrawSeries(parent, e);
        }

        /// <summary>
        /// Arguments passed by value are copied into the event object for reading only. Changes a
        /// handler makes to e are not returned to the chart.
        /// </summary>
        public virtual void OnCalendarSeriesChange(int series, double value)
        {
            ITChartEvents_OnCalendarSeriesChangeEvent e = new ITChartEvents_OnCalendarSeriesChangeEvent(series, value);
            parent.RaiseOnOnCalendarSeriesChange(parent, e);
        }

        public virtual void OnClick()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnClick(parent, e);
        }

        /// <summary>
        /// The axis, button, shift state and x, y arrive as the chart reported them. They are not
        /// translated into this control's client coordinates.
        /// </summary>
        public virtual void OnClickAxis(int axis, TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnClickAxisEvent e = new ITChartEvents_OnClickAxisEvent(axis, button, shift, x, y);
            parent.RaiseOnOnClickAxis(parent, e);
        }

        public virtual void OnClickBackground(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnClickBackgroundEvent e = new ITChartEvents_OnClickBackgroundEvent(button, shift, x, y);
            parent.RaiseOnOnClickBackground(parent, e);
        }

        public virtual void OnClickLegend(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnClickLegendEvent e = new ITChartEvents_OnClickLegendEvent(button, shift, x, y);
            parent.RaiseOnOnClickLegend(parent, e);
        }

        public virtual void OnClickSeries(int seriesIndex, int valueIndex, TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            // seriesIndex and valueIndex reach the handler by value together with the mouse
            // details, so this event reports a click but cannot alter it.
            ITChartEvents_OnClickSeriesEvent e = new ITChartEvents_OnClickSeriesEvent(seriesIndex, valueIndex, button, shift, x, y);
            parent.RaiseOnOnClickSeries(parent, e);
        }

        public virtual void OnCursorToolChange(int tool, int x, int y, double xVal, double yVal, int series, int valueIndex)
        {
            ITChartEvents_OnCursorToolChangeEvent e = new ITChartEvents_OnCursorToolChangeEvent(tool, x, y, xVal, yVal, series, valueIndex);
            parent.RaiseOnOnCursorToolChange(parent, e);
        }

        /// <summary>
        /// A handler that sets e.stopRetrieve to true sends true back to the chart. If no handler
        /// changes it, the chart gets back exactly the value it passed in.
        /// </summary>
        public virtual void OnDatabaseRecord(int seriesIndex, int index, ref bool stopRetrieve)
        {
            ITChartEvents_OnDatabaseRecordEvent e = new ITChartEvents_OnDatabaseRecordEvent(seriesIndex, index, stopRetrieve);
            parent.RaiseOnOnDatabaseRecord(parent, e);
            stopRetrieve = e.stopRetrieve;
        }

        public virtual void OnDblClick()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDblClick(parent, e);
        }

        public virtual void OnDragDrop(int x, int y)
        {
            ITChartEvents_OnDragDropEvent e = new ITChartEvents_OnDragDropEvent(x, y);
            parent.RaiseOnOnDragDrop(parent, e);
        }

        /// <summary>
        /// Only accept is returned; x, y and state go one way. If the chart passes accept false and
        /// a handler sets it to true, the chart sees true after the call.
        /// </summary>
        public virtual void OnDragOver(int x, int y, TeeChart.EDragState state, ref bool accept)
        {
            ITChartEvents_OnDragOverEvent e = new ITChartEvents_OnDragOverEvent(x, y, state, accept);
            parent.RaiseOnOnDragOver(parent, e);
            accept = e.accept;
        }

        public virtual void OnDrawLineToolDraggedLine()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDrawLineToolDraggedLine(parent, e);
        }

        public virtual void OnDrawLineToolLineDrag()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDrawLineToolLineDrag(parent, e);
        }

        public virtual void OnDrawLineToolNewLine()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDrawLineToolNewLine(parent, e);
        }

        public virtual void OnDrawLineToolSelectLine()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDrawLineToolSelectLine(parent, e);
        }

        public virtual void OnEndDrag(int x, int y)
        {
            ITChartEvents_OnEndDragEvent e = new ITChartEvents_OnEndDragEvent(x, y);
            parent.RaiseOnOnEndDrag(parent, e);
        }

        public virtual void OnEnter()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnEnter(parent, e);
        }

        public virtual void OnExit()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnExit(parent, e);
        }

        /// <summary>
        /// labelText is copied in and back out. A handler that sets e.labelText to "Q1" sends "Q1"
        /// back to the chart. A null assigned by a handler is passed back as is, and nothing here
        /// substitutes a default.
        /// </summary>
        public virtual void OnGetAxisLabel(int axis, int seriesIndex, int valueIndex, ref string labelText)
        {
            ITChartEvents_OnGetAxisLabelEvent e = new ITChartEvents_OnGetAxisLabelEvent(axis, seriesIndex, valueIndex, labelText);
            parent.RaiseOnOnGetAxisLabel(parent, e);
            labelText = e.labelText;
        }

        /// <summary>
        /// Only itemIndex is input-only; x, y and xColor all round-trip. For example, if x 10 and y
        /// 20 come in and a handler adds 5 to e.y, the chart gets back x 10 and y 25.
        /// </summary>
        public virtual void OnGetLegendPos(int itemIndex, ref int x, ref int y, ref int xColor)
        {
            ITChartEvents_OnGetLegendPosEvent e = new ITChartEvents_OnGetLegendPosEvent(itemIndex, x, y, xColor);
            parent.RaiseOnOnGetLegendPos(parent, e);
            x = e.x;
            y = e.y;
            xColor = e.xColor;
        }

        /// <summary>
        /// All four edges round-trip, so a handler can move or resize the rectangle the chart
        /// passed. With left 0 and right 100 coming in, setting e.right to 80 returns left 0 and
        /// right 80. No check here keeps left below right or top below bottom.
        /// </summary>
        public virtual void OnGetLegendRect(ref int left, ref int top, ref int right, ref int bottom)
        {
            ITChartEvents_OnGetLegendRectEvent e = new ITChartEvents_OnGetLegendRectEvent(left, top, right, bottom);
            parent.RaiseOnOnGetLegendRect(parent, e);
            left = e.left;
            top = e.top;
            right = e.right;
            bottom = e.bottom;
        }

        /// <summary>
        /// legendText round-trips, while legendStyle and valueIndex are input only.
        /// </summary>
        public virtual void OnGetLegendText(int legendStyle, int valueIndex, ref string legendText)
        {
            ITChartEvents_OnGetLegendTextEvent e = new ITChartEvents_OnGetLegendTextEvent(legendStyle, valueIndex, legendText);
            parent.RaiseOnOnGetLegendText(parent, e);
            legendText = e.legendText;
        }

        /// <summary>
        /// labelIndex is input only. labelValue and moreLabels are both returned, so a handler sets
        /// the value reported for this index and the flag passed back with it.
        /// </summary>
        public virtual void OnGetNextAxisLabel(int axis, int labelIndex, ref double labelValue, ref bool moreLabels)
        {
            ITChartEvents_OnGetNextAxisLabelEvent e = new ITChartEvents_OnGetNextAxisLabelEvent(axis, labelIndex, labelValue, moreLabels);
            parent.RaiseOnOnGetNextAxisLabel(parent, e);
            labelValue = e.labelValue;
            moreLabels = e.moreLabels;
        }

        /// <summary>
        /// levelValue and levelColor both round-trip. levelColor is an unsigned integer and goes
        /// back as is, with no conversion between color formats.
        /// </summary>
        public virtual void OnGetSeriesContourLevel(int seriesIndex, int levelIndex, ref double levelValue, ref uint levelColor)
        {
            ITChartEvents_OnGetSeriesContourLevelEvent e = new ITChartEvents_OnGetSeriesContourLevelEvent(seriesIndex, levelIndex, levelValue, levelColor);
            parent.RaiseOnOnGetSeriesContourLevel(parent, e);
            levelValue = e.levelValue;
            levelColor = e.levelColor;
        }

        public virtual void OnGetSeriesMark(int seriesIndex, int valueIndex, ref string markText)
        {
            ITChartEvents_OnGetSeriesMarkEvent e = new ITChartEvents_OnGetSeriesMarkEvent(seriesIndex, valueIndex, markText);
            parent.RaiseOnOnGetSeriesMark(parent, e);
            markText = e.markText;
        }

        /// <summary>
        /// aStyle round-trips as the chart's own enumeration type, so no cast is needed between the
        /// event object and the ref argument.
        /// </summary>
        public virtual void OnGetSeriesPointerStyle(int seriesIndex, int valueIndex, ref TeeChart.EPointerStyle aStyle)
        {
            ITChartEvents_OnGetSeriesPointerStyleEvent e = new ITChartEvents_OnGetSeriesPointerStyleEvent(seriesIndex, valueIndex, aStyle);
            parent.RaiseOnOnGetSeriesPointerStyle(parent, e);
            aStyle = e.aStyle;
        }

        /// <summary>
        /// text round-trips, while tool goes one way only.
        /// </summary>
        public virtual void OnMarkTipToolGetText(int tool, ref string text)
        {
            ITChartEvents_OnMarkTipToolGetTextEvent e = new ITChartEvents_OnMarkTipToolGetTextEvent(tool, text);
            parent.RaiseOnOnMarkTipToolGetText(parent, e);
            text = e.text;
        }

        /// <summary>
        /// The three mouse callbacks carry only by-value arguments. They report input and cannot
        /// change what the chart receives.
        /// </summary>
        public virtual void OnMouseDown(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnMouseDownEvent e = new ITChartEvents_OnMouseDownEvent(button, shift, x, y);
            parent.RaiseOnOnMouseDown(parent, e);
        }

        public virtual void OnMouseMove(TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnMouseMoveEvent e = new ITChartEvents_OnMouseMoveEvent(shift, x, y);
            parent.RaiseOnOnMouseMove(parent, e);
        }

        public virtual void OnMouseUp(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            ITChartEvents_OnMouseUpEvent e = new ITChartEvents_OnMouseUpEvent(button, shift, x, y);
            parent.RaiseOnOnMouseUp(parent, e);
        }

        public virtual void OnNearestToolChange()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnNearestToolChange(parent, e);
        }

        public virtual void OnPageChange()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnPageChange(parent, e);
        }

        public virtual void OnResize()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnResize(parent, e);
        }

        public virtual void OnScroll()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnScroll(parent, e);
        }

        /// <summary>
        /// Here seriesIndex is by value, unlike the ref flag in OnSeriesBeforeAdd below, so this
        /// event only reports.
        /// </summary>
        public virtual void OnSeriesAfterDrawValues(int seriesIndex)
        {
            ITChartEvents_OnSeriesAfterDrawValuesEvent e = new ITChartEvents_OnSeriesAfterDrawValuesEvent(seriesIndex);
            parent.RaiseOnOnSeriesAfterDrawValues(parent, e);
        }

        /// <summary>
        /// moreValues is returned to the chart after the handlers run. With no handler, it comes
        /// back as the chart passed it.
        /// </summary>
        public virtual void OnSeriesBeforeAdd(int seriesIndex, ref bool moreValues)
        {
            ITChartEvents_OnSeriesBeforeAddEvent e = new ITChartEvents_OnSeriesBeforeAddEvent(seriesIndex, moreValues);
            parent.RaiseOnOnSeriesBeforeAdd(parent, e);
            moreValues = e.moreValues;
        }

        public virtual void OnSeriesBeforeDrawValues(int seriesIndex)
        {
            ITChartEvents_OnSeriesBeforeDrawValuesEvent e = new ITChartEvents_OnSeriesBeforeDrawValuesEvent(seriesIndex);
            parent.RaiseOnOnSeriesBeforeDrawValues(parent, e);
        }

        public virtual void OnStartDrag()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnStartDrag(parent, e);
        }

        /// <summary>
        /// Like the other callbacks, this raises on the parent synchronously. The chart's call does
        /// not return until every OnTimer handler has finished.
        /// </summary>
        public virtual void OnTimer()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnTimer(parent, e);
        }

        public virtual void OnUndoZoom()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnUndoZoom(parent, e);
        }

        /// <summary>
        /// This is the last callback. Each one has its subscription line in CreateSink and its
        /// Raise method on AxTChart, and the three must be kept in step when events are added or
        /// removed.
        /// </summary>
        public virtual void OnZoom()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnZoom(parent, e);
        }
    }
}
