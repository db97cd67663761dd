// Stand-in for the TeeChart ActiveX chart control (the control AxTeeChart.AxTChart hosts, ProgId
// "TeeChart.TChart"), which cannot run here. It is written from what the program calls on the chart
// (ctlGraph): a plain control that keeps what it is given, paints the candle series with its axes,
// header and point labels, draws on its canvas when asked, and raises OnMouseMove. Members the
// program does not call throw NotSupportedException.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using TeeChart;

namespace TeeChartStandIn
{
    [ProgId("TeeChart.TChart")]
    public class Chart : UserControl, ITChart, ITChartEvents_Event
    {
        private readonly List<Series> series = new List<Series>();
        private readonly Axes axes = new Axes();
        private readonly Titles header = new Titles();
        private readonly Legend legend = new Legend();
        private readonly ChartPanel panel = new ChartPanel();
        private readonly Scroll scroll = new Scroll();
        private readonly Zoom zoom = new Zoom();
        private readonly Canvas canvas;
        internal Point Mouse { get; private set; }

        public Chart()
        {
            canvas = new Canvas(this);
            DoubleBuffered = true;
            Font = new Font(FontFamily.GenericSansSerif, 7.5f);
            BackColor = Color.White;
        }

        internal static Color Ole(uint color)
        {
            return ColorTranslator.FromOle((int)color);
        }

        IAxes ITChart.Axis { get { return axes; } }
        ICanvas ITChart.Canvas { get { return canvas; } }
        ITitles ITChart.Header { get { return header; } }
        ILegend ITChart.Legend { get { return legend; } }
        IPanel ITChart.Panel { get { return panel; } }
        IScroll ITChart.Scroll { get { return scroll; } }
        IZoom ITChart.Zoom { get { return zoom; } }

        int ITChart.AddSeries(ESeriesClass SeriesClass)
        {
            // Only candle series are accepted here; any other series class throws, whereas
            // TeeChart's AddSeries adds a series of whichever class it is given.
            if (SeriesClass != ESeriesClass.scCandle)
            {
                throw new NotSupportedException("Only candle series are drawn by this stand-in.");
            }
            series.Add(new Series(this));
            Invalidate();
            return series.Count - 1;
        }

        void ITChart.RemoveAllSeries()
        {
            series.Clear();
            Invalidate();
        }

        ISeries ITChart.Series(int SeriesIndex)
        {
            return series[SeriesIndex];
        }

        void ITChart.AboutBox() { throw new NotSupportedException(); }
        void ITChart.ChangeSeriesType(int SeriesIndex, ESeriesClass NewSeriesType) { throw new NotSupportedException(); }
        int ITChart.CloneSeries(int SourceSeriesIndex) { throw new NotSupportedException(); }
        void ITChart.Draw(int DC, int Left, int Top, int Right, int Bottom) { throw new NotSupportedException(); }
        void ITChart.ExchangeSeries(int Series1, int Series2) { throw new NotSupportedException(); }
        double ITChart.GetDateTimeStep(EDateTimeStep DateTimeStep) { throw new NotSupportedException(); }
        uint ITChart.GetFreeSeriesColor(bool CheckBackgroundColor) { throw new NotSupportedException(); }
        ISeries ITChart.GetLabelsSeries(EAxisType DestAxis) { throw new NotSupportedException(); }
        bool ITChart.IsFreeSeriesColor(uint AColor, bool CheckBackgroundColor) { throw new NotSupportedException(); }
        void ITChart.RemoveSeries(int SeriesIndex) { throw new NotSupportedException(); }
        void ITChart.Repaint() { throw new NotSupportedException(); }
        string ITChart.SeriesTitleLegend(int ASeriesIndex) { throw new NotSupportedException(); }
        void ITChart.ShowEditor(int SeriesIndex) { throw new NotSupportedException(); }
        void ITChart.StopMouse() { throw new NotSupportedException(); }
        void ITChart.EditOneSeries(int SeriesIndex) { throw new NotSupportedException(); }
        void ITChart.ChartRect(int Left, int Top, int Right, int Bottom) { throw new NotSupportedException(); }
        void ITChart.ClearChart() { throw new NotSupportedException(); }
        void ITChart.RefreshData() { throw new NotSupportedException(); }

        // Handlers are kept in Control.Events; only OnMouseMove is raised.
        event ITChartEvents_OnAfterDrawEventHandler ITChartEvents_Event.OnAfterDraw { add { Events.AddHandler("OnAfterDraw", value); } remove { Events.RemoveHandler("OnAfterDraw", value); } }
        event ITChartEvents_OnAllowScrollEventHandler ITChartEvents_Event.OnAllowScroll { add { Events.AddHandler("OnAllowScroll", value); } remove { Events.RemoveHandler("OnAllowScroll", value); } }
        event ITChartEvents_OnBeforeDrawAxesEventHandler ITChartEvents_Event.OnBeforeDrawAxes { add { Events.AddHandler("OnBeforeDrawAxes", value); } remove { Events.RemoveHandler("OnBeforeDrawAxes", value); } }
        event ITChartEvents_OnBeforeDrawChartEventHandler ITChartEvents_Event.OnBeforeDrawChart { add { Events.AddHandler("OnBeforeDrawChart", value); } remove { Events.RemoveHandler("OnBeforeDrawChart", value); } }
        event ITChartEvents_OnBeforeDrawSeriesEventHandler ITChartEvents_Event.OnBeforeDrawSeries { add { Events.AddHandler("OnBeforeDrawSeries", value); } remove { Events.RemoveHandler("OnBeforeDrawSeries", value); } }
        event ITChartEvents_OnCalendarSeriesChangeEventHandler ITChartEvents_Event.OnCalendarSeriesChange { add { Events.AddHandler("OnCalendarSeriesChange", value); } remove { Events.RemoveHandler("OnCalendarSeriesChange", value); } }
        event ITChartEvents_OnClickEventHandler ITChartEvents_Event.OnClick { add { Events.AddHandler("OnClick", value); } remove { Events.RemoveHandler("OnClick", value); } }
        event ITChartEvents_OnClickAxisEventHandler ITChartEvents_Event.OnClickAxis { add { Events.AddHandler("OnClickAxis", value); } remove { Events.RemoveHandler("OnClickAxis", value); } }
        event ITChartEvents_OnClickBackgroundEventHandler ITChartEvents_Event.OnClickBackground { add { Events.AddHandler("OnClickBackground", value); } remove { Events.RemoveHandler("OnClickBackground", value); } }
        event ITChartEvents_OnClickLegendEventHandler ITChartEvents_Event.OnClickLegend { add { Events.AddHandler("OnClickLegend", value); } remove { Events.RemoveHandler("OnClickLegend", value); } }
        event ITChartEvents_OnClickSeriesEventHandler ITChartEvents_Event.OnClickSeries { add { Events.AddHandler("OnClickSeries", value); } remove { Events.RemoveHandler("OnClickSeries", value); } }
        event ITChartEvents_OnCursorToolChangeEventHandler ITChartEvents_Event.OnCursorToolChange { add { Events.AddHandler("OnCursorToolChange", value); } remove { Events.RemoveHandler("OnCursorToolChange", value); } }
        event ITChartEvents_OnDatabaseRecordEventHandler ITChartEvents_Event.OnDatabaseRecord { add { Events.AddHandler("OnDatabaseRecord", value); } remove { Events.RemoveHandler("OnDatabaseRecord", value); } }
        event ITChartEvents_OnDblClickEventHandler ITChartEvents_Event.OnDblClick { add { Events.AddHandler("OnDblClick", value); } remove { Events.RemoveHandler("OnDblClick", value); } }
        event ITChartEvents_OnDragDropEventHandler ITChartEvents_Event.OnDragDrop { add { Events.AddHandler("OnDragDrop", value); } remove { Events.RemoveHandler("OnDragDrop", value); } }
        event ITChartEvents_OnDragOverEventHandler ITChartEvents_Event.OnDragOver { add { Events.AddHandler("OnDragOver", value); } remove { Events.RemoveHandler("OnDragOver", value); } }
        event ITChartEvents_OnDrawLineToolDraggedLineEventHandler ITChartEvents_Event.OnDrawLineToolDraggedLine { add { Events.AddHandler("OnDrawLineToolDraggedLine", value); } remove { Events.RemoveHandler("OnDrawLineToolDraggedLine", value); } }
        event ITChartEvents_OnDrawLineToolLineDragEventHandler ITChartEvents_Event.OnDrawLineToolLineDrag { add { Events.AddHandler("OnDrawLineToolLineDrag", value); } remove { Events.RemoveHandler("OnDrawLineToolLineDrag", value); } }
        event ITChartEvents_OnDrawLineToolNewLineEventHandler ITChartEvents_Event.OnDrawLineToolNewLine { add { Events.AddHandler("OnDrawLineToolNewLine", value); } remove { Events.RemoveHandler("OnDrawLineToolNewLine", value); } }
        event ITChartEvents_OnDrawLineToolSelectLineEventHandler ITChartEvents_Event.OnDrawLineToolSelectLine { add { Events.AddHandler("OnDrawLineToolSelectLine", value); } remove { Events.RemoveHandler("OnDrawLineToolSelectLine", value); } }
        event ITChartEvents_OnEndDragEventHandler ITChartEvents_Event.OnEndDrag { add { Events.AddHandler("OnEndDrag", value); } remove { Events.RemoveHandler("OnEndDrag", value); } }
        event ITChartEvents_OnEnterEventHandler ITChartEvents_Event.OnEnter { add { Events.AddHandler("OnEnter", value); } remove { Events.RemoveHandler("OnEnter", value); } }
        event ITChartEvents_OnExitEventHandler ITChartEvents_Event.OnExit { add { Events.AddHandler("OnExit", value); } remove { Events.RemoveHandler("OnExit", value); } }
        event ITChartEvents_OnGetAxisLabelEventHandler ITChartEvents_Event.OnGetAxisLabel { add { Events.AddHandler("OnGetAxisLabel", value); } remove { Events.RemoveHandler("OnGetAxisLabel", value); } }
        event ITChartEvents_OnGetLegendPosEventHandler ITChartEvents_Event.OnGetLegendPos { add { Events.AddHandler("OnGetLegendPos", value); } remove { Events.RemoveHandler("OnGetLegendPos", value); } }
        event ITChartEvents_OnGetLegendRectEventHandler ITChartEvents_Event.OnGetLegendRect { add { Events.AddHandler("OnGetLegendRect", value); } remove { Events.RemoveHandler("OnGetLegendRect", value); } }
        event ITChartEvents_OnGetLegendTextEventHandler ITChartEvents_Event.OnGetLegendText { add { Events.AddHandler("OnGetLegendText", value); } remove { Events.RemoveHandler("OnGetLegendText", value); } }
        event ITChartEvents_OnGetNextAxisLabelEventHandler ITChartEvents_Event.OnGetNextAxisLabel { add { Events.AddHandler("OnGetNextAxisLabel", value); } remove { Events.RemoveHandler("OnGetNextAxisLabel", value); } }
        event ITChartEvents_OnGetSeriesContourLevelEventHandler ITChartEvents_Event.OnGetSeriesContourLevel { add { Events.AddHandler("OnGetSeriesContourLevel", value); } remove { Events.RemoveHandler("OnGetSeriesContourLevel", value); } }
        event ITChartEvents_OnGetSeriesMarkEventHandler ITChartEvents_Event.OnGetSeriesMark { add { Events.AddHandler("OnGetSeriesMark", value); } remove { Events.RemoveHandler("OnGetSeriesMark", value); } }
        event ITChartEvents_OnGetSeriesPointerStyleEventHandler ITChartEvents_Event.OnGetSeriesPointerStyle { add { Events.AddHandler("OnGetSeriesPointerStyle", value); } remove { Events.RemoveHandler("OnGetSeriesPointerStyle", value); } }
        event ITChartEvents_OnMarkTipToolGetTextEventHandler ITChartEvents_Event.OnMarkTipToolGetText { add { Events.AddHandler("OnMarkTipToolGetText", value); } remove { Events.RemoveHandler("OnMarkTipToolGetText", value); } }
        event ITChartEvents_OnMouseDownEventHandler ITChartEvents_Event.OnMouseDown { add { Events.AddHandler("OnMouseDown", value); } remove { Events.RemoveHandler("OnMouseDown", value); } }
        event ITChartEvents_OnMouseMoveEventHandler ITChartEvents_Event.OnMouseMove { add { Events.AddHandler("OnMouseMove", value); } remove { Events.RemoveHandler("OnMouseMove", value); } }
        event ITChartEvents_OnMouseUpEventHandler ITChartEvents_Event.OnMouseUp { add { Events.AddHandler("OnMouseUp", value); } remove { Events.RemoveHandler("OnMouseUp", value); } }
        event ITChartEvents_OnNearestToolChangeEventHandler ITChartEvents_Event.OnNearestToolChange { add { Events.AddHandler("OnNearestToolChange", value); } remove { Events.RemoveHandler("OnNearestToolChange", value); } }
        event ITChartEvents_OnPageChangeEventHandler ITChartEvents_Event.OnPageChange { add { Events.AddHandler("OnPageChange", value); } remove { Events.RemoveHandler("OnPageChange", value); } }
        event ITChartEvents_OnResizeEventHandler ITChartEvents_Event.OnResize { add { Events.AddHandler("OnResize", value); } remove { Events.RemoveHandler("OnResize", value); } }
        event ITChartEvents_OnScrollEventHandler ITChartEvents_Event.OnScroll { add { Events.AddHandler("OnScroll", value); } remove { Events.RemoveHandler("OnScroll", value); } }
        event ITChartEvents_OnSeriesAfterDrawValuesEventHandler ITChartEvents_Event.OnSeriesAfterDrawValues { add { Events.AddHandler("OnSeriesAfterDrawValues", value); } remove { Events.RemoveHandler("OnSeriesAfterDrawValues", value); } }
        event ITChartEvents_OnSeriesBeforeAddEventHandler ITChartEvents_Event.OnSeriesBeforeAdd { add { Events.AddHandler("OnSeriesBeforeAdd", value); } remove { Events.RemoveHandler("OnSeriesBeforeAdd", value); } }
        event ITChartEvents_OnSeriesBeforeDrawValuesEventHandler ITChartEvents_Event.OnSeriesBeforeDrawValues { add { Events.AddHandler("OnSeriesBeforeDrawValues", value); } remove { Events.RemoveHandler("OnSeriesBeforeDrawValues", value); } }
        event ITChartEvents_OnStartDragEventHandler ITChartEvents_Event.OnStartDrag { add { Events.AddHandler("OnStartDrag", value); } remove { Events.RemoveHandler("OnStartDrag", value); } }
        event ITChartEvents_OnTimerEventHandler ITChartEvents_Event.OnTimer { add { Events.AddHandler("OnTimer", value); } remove { Events.RemoveHandler("OnTimer", value); } }
        event ITChartEvents_OnUndoZoomEventHandler ITChartEvents_Event.OnUndoZoom { add { Events.AddHandler("OnUndoZoom", value); } remove { Events.RemoveHandler("OnUndoZoom", value); } }
        event ITChartEvents_OnZoomEventHandler ITChartEvents_Event.OnZoom { add { Events.AddHandler("OnZoom", value); } remove { Events.RemoveHandler("OnZoom", value); } }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Mouse = e.Location;
            int shift = ((ModifierKeys & Keys.Shift) != 0 ? (int)EShiftState.ssShift : 0)
                | ((ModifierKeys & Keys.Alt) != 0 ? (int)EShiftState.ssAlt : 0)
                | ((ModifierKeys & Keys.Control) != 0 ? (int)EShiftState.ssCtrl : 0);
            ITChartEvents_OnMouseMoveEventHandler handler = (ITChartEvents_OnMouseMoveEventHandler)Events["OnMouseMove"];
            if (handler != null)
            {
                handler((EShiftState)shift, e.X, e.Y);
            }
        }

        /// <summary>
        /// Where the series' values land: the plot rectangle and the value ranges along x and y.
        /// Painting and MouseValues both use it.
        /// </summary>
        internal Rectangle Frame(out double x0, out double x1, out double y0, out double y1)
        {
            x0 = 0; x1 = 1; y0 = 0; y1 = 1;
            bool any = false;
            foreach (Series s in series)
            {
                for (int i = 0; i < s.Count; i++)
                {
                    double x = s.x[i], lo = Math.Min(s.low[i], Math.Min(s.open[i], s.close[i])), hi = Math.Max(s.high[i], Math.Max(s.open[i], s.close[i]));
                    if (!any) { x0 = x1 = x; y0 = lo; y1 = hi; any = true; }
                    x0 = Math.Min(x0, x); x1 = Math.Max(x1, x); y0 = Math.Min(y0, lo); y1 = Math.Max(y1, hi);
                }
            }
            if (any)
            {
                x0 -= 0.5; x1 += 0.5;
                double pad = y1 > y0 ? (y1 - y0) * 0.05 : 1;
                y0 -= pad; y1 += pad;
            }
            int top = 8;
            if (header.Visible && header.text.Count > 0)
            {
                using (Font f = HeaderFont())
                {
                    top += f.Height * header.text.Count + 4;
                }
            }
            int height = Math.Max(1, ClientSize.Height - top - 28);
            // Only the left axis's StartPosition and EndPosition set the plot's vertical extent,
            // and the margins are fixed pixel counts; the right axis's positions and both axes'
            // PositionPercent are ignored, whereas TeeChart places each axis by its own settings
            // and sizes margins from its labels and titles.
            int start = top + (int)(height * axes.left.StartPosition / 100), end = top + (int)(height * axes.left.EndPosition / 100);
            return new Rectangle(72, start, Math.Max(1, ClientSize.Width - 72 - 56), Math.Max(1, end - start));
        }

        private Font HeaderFont()
        {
            return new Font(Font.FontFamily, header.font.Size > 0 ? header.font.Size : 8, header.font.Bold ? FontStyle.Bold : FontStyle.Regular);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            Gradient gradient = panel.gradient;
            if (gradient.Visible && ClientSize.Width > 0 && ClientSize.Height > 0)
            {
                float[] angles = { 90, 270, 0, 180, 90, 45, 315 };
                using (LinearGradientBrush b = new LinearGradientBrush(ClientRectangle, Ole(gradient.StartColor), Ole(gradient.EndColor), angles[(int)gradient.Direction % angles.Length]))
                {
                    g.FillRectangle(b, ClientRectangle);
                }
            }
            if (header.Visible)
            {
                using (Font f = HeaderFont())
                {
                    for (int i = 0; i < header.text.Count; i++)
                    {
                        string line = Convert.ToString(header.text[i]);
                        g.DrawString(line, f, Brushes.Black, (ClientSize.Width - g.MeasureString(line, f).Width) / 2, 4 + i * f.Height);
                    }
                }
            }
            double x0, x1, y0, y1;
            Rectangle plot = Frame(out x0, out x1, out y0, out y1);
            g.DrawRectangle(Pens.Gray, plot);
            Func<double, float> px = v => plot.Left + (float)((v - x0) / (x1 - x0) * plot.Width);
            Func<double, float> py = v => plot.Bottom - (float)((v - y0) / (y1 - y0) * plot.Height);
            bool leftUsed = series.Count == 0, rightUsed = false;
            foreach (Series s in series)
            {
                leftUsed |= s.VerticalAxis != EVerticalAxis.aRightAxis;
                rightUsed |= s.VerticalAxis == EVerticalAxis.aRightAxis || s.VerticalAxis == EVerticalAxis.aBothVertAxis;
            }
            // Every axis gets exactly five evenly spaced labels formatted "0.##"; TeeChart instead
            // picks a label increment from the axis length and label font, so label count and
            // rounding differ.
            for (int k = 0; k <= 4; k++)
            {
                double v = y0 + (y1 - y0) * k / 4;
                string t = v.ToString("0.##");
                float y = py(v) - Font.Height / 2;
                if (axes.left.Visible && leftUsed) g.DrawString(t, Font, Brushes.Black, plot.Left - 4 - g.MeasureString(t, Font).Width, y);
                if (axes.right.Visible && rightUsed) g.DrawString(t, Font, Brushes.Black, plot.Right + 4, y);
            }
            // Only the left axis title is drawn; a caption set on the right axis is kept but never
            // painted, whereas TeeChart draws the right axis title as well.
            if (axes.left.Visible && leftUsed && !string.IsNullOrEmpty(axes.left.title.Caption))
            {
                GraphicsState state = g.Save();
                g.TranslateTransform(2, plot.Top + plot.Height / 2 + g.MeasureString(axes.left.title.Caption, Font).Width / 2);
                g.RotateTransform(-90);
                g.DrawString(axes.left.title.Caption, Font, Brushes.Black, 0, 0);
                g.Restore(state);
            }
            float lastLabelEnd = float.MinValue;
            foreach (Series s in series)
            {
                // Candle width here is 60% of one x unit in pixels, so it changes with data span
                // and control width, and CandleWidth throws; TeeChart draws candles at the fixed
                // pixel width held in CandleWidth.
                float w = Math.Max(1, (float)(plot.Width / (x1 - x0) * 0.6));
                for (int i = 0; i < s.Count; i++)
                {
                    float x = px(s.x[i]), o = py(s.open[i]), h = py(s.high[i]), l = py(s.low[i]), c = py(s.close[i]);
                    // Wick, body and bar ticks all share the up or down colour, with no separate
                    // outline; TeeChart draws the wick and body border with the series pen and
                    // fills only the body with UpCloseColor or DownCloseColor.
                    using (Pen pen = new Pen(Ole(s.close[i] >= s.open[i] ? s.UpCloseColor : s.DownCloseColor)))
                    using (Brush fill = new SolidBrush(pen.Color))
                    {
                        if (s.CandleStyle == ECandleStyle.csCandleBar)
                        {
                            g.DrawLine(pen, x, h, x, l);
                            g.DrawLine(pen, x - w / 2, o, x, o);
                            g.DrawLine(pen, x, c, x + w / 2, c);
                        }
                        else
                        {
                            if (s.CandleStyle == ECandleStyle.csCandleStick)
                            {
                                g.DrawLine(pen, x, h, x, l);
                            }
                            g.FillRectangle(fill, x - w / 2, Math.Min(o, c), w, Math.Max(1, Math.Abs(o - c)));
                        }
                    }
                    string label = s.PointLabel[i];
                    float labelWidth = g.MeasureString(label, Font).Width;
                    // A point with an empty label gets no text under the plot, and no x values are
                    // ever written along the bottom; TeeChart labels the bottom axis with x values
                    // when point labels are empty. A label that would start within 4 pixels of the
                    // previous one is skipped.
                    if (label.Length > 0 && x - labelWidth / 2 > lastLabelEnd + 4)
                    {
                        g.DrawString(label, Font, Brushes.Black, x - labelWidth / 2, plot.Bottom + 4);
                        lastLabelEnd = x + labelWidth / 2;
                    }
                }
            }
            // The legend lists each series' Title near the plot's top right corner; TeeChart's
            // default legend for a chart with a single series lists that series' points rather
            // than the series name.
            if (legend.Visible && series.Count > 0)
            {
                for (int i = 0; i < series.Count; i++)
                {
                    g.DrawString(series[i].Title, Font, Brushes.Black, plot.Right - 80, plot.Top + 4 + i * Font.Height);
                }
            }
            base.OnPaint(e);
        }
    }

    /// <summary>
    /// A candle series: one x, open, high, low and close value and one label per point.
    /// </summary>
    public class Series : ISeries, ICandleSeries
    {
        private readonly Chart chart;
        internal readonly ValueList x, open, high, low, close;
        private string title = "";

        internal Series(Chart chart)
        {
            this.chart = chart;
            x = new ValueList(chart);
            open = new ValueList(chart);
            high = new ValueList(chart);
            low = new ValueList(chart);
            close = new ValueList(chart);
            PointLabel = new Labels(chart);
            VerticalAxis = EVerticalAxis.aLeftAxis;
            CandleStyle = ECandleStyle.csCandleStick;
            // These are OLE colours in 0x00BBGGRR order, so up closes paint green and down closes
            // red; TeeChart's own candle defaults are white for up and red for down.
            UpCloseColor = 0x00FF00;
            DownCloseColor = 0x0000FF;
        }

        /// <summary>
        /// The program writes Series(0).PointLabel(i); with ISeries declaring only get_/set_PointLabel,
        /// VB binds that late, to this property and its indexer.
        /// </summary>
        public Labels PointLabel { get; private set; }

        public int Count { get { return x.Count; } }
        public EVerticalAxis VerticalAxis { get; set; }
        public ECandleStyle CandleStyle { get; set; }
        public uint UpCloseColor { get; set; }
        public uint DownCloseColor { get; set; }
        public string Title { get { return title; } set { title = value; chart.Invalidate(); } }

        ICandleSeries ISeries.asCandle { get { return this; } }
        IValueList ISeries.XValues { get { return x; } }
        IValueList ICandleSeries.OpenValues { get { return open; } }
        IValueList ICandleSeries.HighValues { get { return high; } }
        IValueList ICandleSeries.LowValues { get { return low; } }
        IValueList ICandleSeries.CloseValues { get { return close; } }

        ITeePoint2D ISeries.MouseValues
        {
            get
            {
                double x0, x1, y0, y1;
                Rectangle plot = chart.Frame(out x0, out x1, out y0, out y1);
                return new Point2D(x0 + (chart.Mouse.X - plot.Left) * (x1 - x0) / plot.Width, y0 + (plot.Bottom - chart.Mouse.Y) * (y1 - y0) / plot.Height);
            }
        }

        void ISeries.Clear()
        {
            foreach (ValueList list in new[] { x, open, high, low, close })
            {
                list.values.Clear();
            }
            PointLabel.labels.Clear();
            chart.Invalidate();
        }

        int ICandleSeries.AddCandle(double DateValue, double OpenValue, double HighValue, double LowValue, double CloseValue)
        {
            x.values.Add(DateValue);
            open.values.Add(OpenValue);
            high.values.Add(HighValue);
            low.values.Add(LowValue);
            close.values.Add(CloseValue);
            PointLabel.labels.Add("");
            chart.Invalidate();
            return Count - 1;
        }

        bool ISeries.Active { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IAreaSeries ISeries.asArea { get { throw new NotSupportedException(); } }
        IArrowSeries ISeries.asArrow { get { throw new NotSupportedException(); } }
        IBarSeries ISeries.asBar { get { throw new NotSupportedException(); } }
        IBubbleSeries ISeries.asBubble { get { throw new NotSupportedException(); } }
        IErrorBarSeries ISeries.asErrorBar { get { throw new NotSupportedException(); } }
        IFastLineSeries ISeries.asFastLine { get { throw new NotSupportedException(); } }
        IGanttSeries ISeries.asGantt { get { throw new NotSupportedException(); } }
        IHorizBarSeries ISeries.asHorizBar { get { throw new NotSupportedException(); } }
        ILineSeries ISeries.asLine { get { throw new NotSupportedException(); } }
        IPieSeries ISeries.asPie { get { throw new NotSupportedException(); } }
        IPointSeries ISeries.asPoint { get { throw new NotSupportedException(); } }
        IPolarSeries ISeries.asPolar { get { throw new NotSupportedException(); } }
        IShapeSeries ISeries.asShape { get { throw new NotSupportedException(); } }
        ISurfaceSeries ISeries.asSurface { get { throw new NotSupportedException(); } }
        IVolumeSeries ISeries.asVolume { get { throw new NotSupportedException(); } }
        uint ISeries.Color { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ISeries.ColorEachPoint { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        short ISeries.Cursor { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        object ISeries.DataSource { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ISeries.FirstValueIndex { get { throw new NotSupportedException(); } }
        ITeeFunction ISeries.FunctionType { get { throw new NotSupportedException(); } }
        EHorizontalAxis ISeries.HorizontalAxis { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        string ISeries.LabelsSource { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ISeries.LastValueIndex { get { throw new NotSupportedException(); } }
        IMarks ISeries.Marks { get { throw new NotSupportedException(); } }
        string ISeries.Name { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        string ISeries.PercentFormat { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        uint ISeries.this[int Index] { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ESeriesClass ISeries.SeriesType { get { throw new NotSupportedException(); } }
        bool ISeries.ShowInLegend { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        string ISeries.ValueFormat { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IValueList ISeries.YValues { get { throw new NotSupportedException(); } }
        int ISeries.ZOrder { get { throw new NotSupportedException(); } }
        IBezierSeries ISeries.asBezier { get { throw new NotSupportedException(); } }
        IContourSeries ISeries.asContour { get { throw new NotSupportedException(); } }
        IErrorSeries ISeries.asError { get { throw new NotSupportedException(); } }
        IPoint3DSeries ISeries.asPoint3D { get { throw new NotSupportedException(); } }
        IRadarSeries ISeries.asRadar { get { throw new NotSupportedException(); } }
        int ISeries.HorizontalAxisCustom { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ISeries.VerticalAxisCustom { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IClockSeries ISeries.asClock { get { throw new NotSupportedException(); } }
        IWindRoseSeries ISeries.asWindRose { get { throw new NotSupportedException(); } }
        IBar3DSeries ISeries.asBar3D { get { throw new NotSupportedException(); } }
        IImageBarSeries ISeries.asImageBar { get { throw new NotSupportedException(); } }
        int ISeries.Depth { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IDonutSeries ISeries.asDonut { get { throw new NotSupportedException(); } }
        ITriSurfaceSeries ISeries.asTriSurface { get { throw new NotSupportedException(); } }
        IBoxPlotSeries ISeries.asBoxPlot { get { throw new NotSupportedException(); } }
        IHorizBoxPlotSeries ISeries.asHorizBoxPlot { get { throw new NotSupportedException(); } }
        IHistogramSeries ISeries.asHistogram { get { throw new NotSupportedException(); } }
        IColorGridSeries ISeries.asColorGrid { get { throw new NotSupportedException(); } }
        IHorizLineSeries ISeries.asHorizLine { get { throw new NotSupportedException(); } }
        IBarJoinSeries ISeries.asBarJoin { get { throw new NotSupportedException(); } }
        IHighLowSeries ISeries.asHighLow { get { throw new NotSupportedException(); } }
        IWaterfallSeries ISeries.asWaterfall { get { throw new NotSupportedException(); } }
        ISmithSeries ISeries.asSmith { get { throw new NotSupportedException(); } }
        IPyramidSeries ISeries.asPyramid { get { throw new NotSupportedException(); } }
        IMapSeries ISeries.asMap { get { throw new NotSupportedException(); } }
        IFunnelSeries ISeries.asFunnel { get { throw new NotSupportedException(); } }
        ICalendarSeries ISeries.asCalendar { get { throw new NotSupportedException(); } }
        int ISeries.SeriesLink { get { throw new NotSupportedException(); } }
        EDatasourceType ISeries.DatasourceType { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IValueLists ISeries.ValueLists { get { throw new NotSupportedException(); } }
        string ISeries.get_PointLabel(int Index) { throw new NotSupportedException(); }
        void ISeries.set_PointLabel(int Index, string Value) { throw new NotSupportedException(); }
        double ISeries.get_PointValue(int Index) { throw new NotSupportedException(); }
        void ISeries.set_PointValue(int Index, double Value) { throw new NotSupportedException(); }
        string ISeries.get_ValueMarkText(int ValueIndex) { throw new NotSupportedException(); }
        int ISeries.Add(double AValue, string ALabel, uint Value) { throw new NotSupportedException(); }
        int ISeries.AddNull(string SomeLabel) { throw new NotSupportedException(); }
        int ISeries.AddXY(double AX, double AY, string ALabel, uint Value) { throw new NotSupportedException(); }
        int ISeries.CalcXPos(int SomeValueIndex) { throw new NotSupportedException(); }
        int ISeries.CalcXPosValue(double SomeValue) { throw new NotSupportedException(); }
        int ISeries.CalcXSizeValue(double SomeValue) { throw new NotSupportedException(); }
        int ISeries.CalcYPos(int SomeValueIndex) { throw new NotSupportedException(); }
        int ISeries.CalcYPosValue(double SomeValue) { throw new NotSupportedException(); }
        int ISeries.CalcYSizeValue(double SomeValue) { throw new NotSupportedException(); }
        void ISeries.CheckDataSource() { throw new NotSupportedException(); }
        int ISeries.Clicked(int XCoord, int YCoord) { throw new NotSupportedException(); }
        void ISeries.Delete(int Index) { throw new NotSupportedException(); }
        void ISeries.FillSampleValues(int NumValues) { throw new NotSupportedException(); }
        int ISeries.GetMousePoint() { throw new NotSupportedException(); }
        bool ISeries.IsNull(int ValueIndex) { throw new NotSupportedException(); }
        void ISeries.RefreshSeries() { throw new NotSupportedException(); }
        void ISeries.SetFunction(EFunctionType AFunction) { throw new NotSupportedException(); }
        void ISeries.SwapValues(int a, int b) { throw new NotSupportedException(); }
        double ISeries.XScreenToValue(int ScreenCoord) { throw new NotSupportedException(); }
        string ISeries.XValueToText(double SomeValue) { throw new NotSupportedException(); }
        double ISeries.YScreenToValue(int ScreenCoord) { throw new NotSupportedException(); }
        string ISeries.YValueToText(double SomeValue) { throw new NotSupportedException(); }
        int ISeries.AddNullXY(double X, double Y, string ALabel) { throw new NotSupportedException(); }
        string ISeries.LegendString(int LegendIndex, ELegendTextStyle LegendTextStyle) { throw new NotSupportedException(); }
        uint ISeries.LegendItemColor(int LegendIndex) { throw new NotSupportedException(); }
        int ISeries.CountLegendItems() { throw new NotSupportedException(); }
        int ISeries.LegendToValueIndex(int LegendIndex) { throw new NotSupportedException(); }
        int ISeries.VisibleCount() { throw new NotSupportedException(); }
        void ISeries.AssignValues(int SeriesIndex) { throw new NotSupportedException(); }
        void ISeries.DisconnectAxisCustom(bool IsHorizontal) { throw new NotSupportedException(); }
        void ISeries.AddArray(int ArraySize, object YArray, object XArray) { throw new NotSupportedException(); }
        void ISeries.FreeDatasource(bool SurePrompt) { throw new NotSupportedException(); }
        bool ISeries.IsNan(double Value) { throw new NotSupportedException(); }
        void ISeries.DeleteRange(int Start, int Quantity) { throw new NotSupportedException(); }
        IPointer ICandleSeries.Pointer { get { throw new NotSupportedException(); } }
        bool ICandleSeries.Dark3D { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ICandleSeries.CandleWidth { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IValueList ICandleSeries.DateValues { get { throw new NotSupportedException(); } }
        bool ICandleSeries.ShowCloseTick { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ICandleSeries.ShowOpenTick { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IPointer IPointSeries.Pointer { get { throw new NotSupportedException(); } }
        bool IPointSeries.Dark3D { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
    }

    public class Labels
    {
        private readonly Chart chart;
        internal readonly List<string> labels = new List<string>();

        internal Labels(Chart chart)
        {
            this.chart = chart;
        }

        public string this[int index]
        {
            get { return labels[index]; }
            set { labels[index] = value; chart.Invalidate(); }
        }
    }

    public class ValueList : IValueList
    {
        private readonly Chart chart;
        internal readonly List<double> values = new List<double>();

        internal ValueList(Chart chart)
        {
            this.chart = chart;
        }

        internal double this[int index] { get { return values[index]; } }
        public int Count { get { return values.Count; } }
        /// <summary>
        /// DateTime is stored but never read, since this stub writes no x-axis values; in TeeChart
        /// it makes the axis show that list's values as dates.
        /// </summary>
        public bool DateTime { get; set; }

        double IValueList.this[int Index]
        {
            get { return values[Index]; }
            set { values[Index] = value; chart.Invalidate(); }
        }

        double IValueList.First { get { throw new NotSupportedException(); } }
        double IValueList.Last { get { throw new NotSupportedException(); } }
        double IValueList.Maximum { get { throw new NotSupportedException(); } }
        double IValueList.Minimum { get { throw new NotSupportedException(); } }
        EValueListOrder IValueList.Order { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        double IValueList.Total { get { throw new NotSupportedException(); } }
        double IValueList.TotalABS { get { throw new NotSupportedException(); } }
        string IValueList.ValueSource { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool IValueList.Modified { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        double IValueList.TempValue { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        string IValueList.Name { get { throw new NotSupportedException(); } }
        void IValueList.Delete(int Index) { throw new NotSupportedException(); }
        void IValueList.FillSequence() { throw new NotSupportedException(); }
        int IValueList.Locate(double SomeValue) { throw new NotSupportedException(); }
        void IValueList.Sort() { throw new NotSupportedException(); }
    }

    public class Point2D : ITeePoint2D
    {
        private readonly double x, y;

        internal Point2D(double x, double y)
        {
            this.x = x;
            this.y = y;
        }

        double ITeePoint2D.X { get { return x; } set { throw new NotSupportedException(); } }
        double ITeePoint2D.Y { get { return y; } set { throw new NotSupportedException(); } }
    }

    public class Axes : IAxes
    {
        internal readonly Axis left = new Axis(), right = new Axis();

        IAxis IAxes.Left { get { return left; } }
        IAxis IAxes.Right { get { return right; } }

        IAxis IAxes.Top { get { throw new NotSupportedException(); } }
        IAxis IAxes.Bottom { get { throw new NotSupportedException(); } }
        bool IAxes.Visible { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IAxis IAxes.Depth { get { throw new NotSupportedException(); } }
        bool IAxes.DrawAxesBeforeSeries { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IAxis IAxes.this[int CustomAxisIndex] { get { throw new NotSupportedException(); } }
        int IAxes.CustomCount { get { throw new NotSupportedException(); } }
        int IAxes.AddCustom(bool IsHorizontal) { throw new NotSupportedException(); }
        void IAxes.RemoveCustom(int CustomAxisIndex) { throw new NotSupportedException(); }
        void IAxes.RemoveAllCustom() { throw new NotSupportedException(); }
    }

    /// <summary>
    /// The scale always follows the data, so AutomaticMaximum and AutomaticMinimum are only kept.
    /// </summary>
    public class Axis : IAxis
    {
        internal readonly AxisTitle title = new AxisTitle();

        public Axis()
        {
            Visible = true;
            AutomaticMaximum = AutomaticMinimum = true;
            EndPosition = 100;
        }

        public bool AutomaticMaximum { get; set; }
        public bool AutomaticMinimum { get; set; }
        public double EndPosition { get; set; }
        /// <summary>
        /// PositionPercent is kept but never read; TeeChart uses it to shift the axis away from the
        /// plot edge.
        /// </summary>
        public double PositionPercent { get; set; }
        public double StartPosition { get; set; }
        public IAxisTitle Title { get { return title; } }
        public bool Visible { get; set; }
    }

    public class AxisTitle : IAxisTitle
    {
        public string Caption { get; set; }

        int IAxisTitle.Angle { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ITeeFont IAxisTitle.Font { get { throw new NotSupportedException(); } }
        bool IAxisTitle.Visible { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
    }

    public class Titles : ITitles
    {
        internal readonly Strings text = new Strings();
        internal readonly TeeFont font = new TeeFont();

        public Titles()
        {
            Visible = true;
        }

        public IStrings Text { get { return text; } }
        public ITeeFont Font { get { return font; } }
        public bool Visible { get; set; }
    }

    public class Strings : IStrings
    {
        private readonly List<object> items = new List<object>();

        public int Count { get { return items.Count; } }

        /// <summary>
        /// Writing past the end adds empty lines up to the index.
        /// </summary>
        public object this[int Index]
        {
            get { return items[Index]; }
            set
            {
                while (items.Count <= Index)
                {
                    items.Add("");
                }
                items[Index] = value;
            }
        }

        IEnumerator IEnumerable.GetEnumerator() { throw new NotSupportedException(); }
        int IStrings.Count() { throw new NotSupportedException(); }
        object IStrings.get_Item(int Index) { throw new NotSupportedException(); }
        void IStrings.set_Item(int Index, object Value) { throw new NotSupportedException(); }
        void IStrings.Remove(int Index) { throw new NotSupportedException(); }
        void IStrings.Clear() { throw new NotSupportedException(); }
        int IStrings.Add(object AItem) { throw new NotSupportedException(); }
        System.Collections.IEnumerator IStrings.GetEnumerator() { throw new NotSupportedException(); }
    }

    public class TeeFont : ITeeFont
    {
        public bool Bold { get; set; }
        public int Size { get; set; }

        string ITeeFont.Name { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ITeeFont.Italic { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ITeeFont.Underline { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ITeeFont.Strikethrough { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        short ITeeFont.Charset { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        uint ITeeFont.Color { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ITeeFont.Height { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ITeeFont.PixelsPerInch { get { throw new NotSupportedException(); } }
        int ITeeFont.InterCharSize { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ITeeShadow ITeeFont.Shadow { get { throw new NotSupportedException(); } }
        string IChartFont.Name { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int IChartFont.Size { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool IChartFont.Bold { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool IChartFont.Italic { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool IChartFont.Underline { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool IChartFont.Strikethrough { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        short IChartFont.Charset { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        uint IChartFont.Color { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int IChartFont.Height { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int IChartFont.PixelsPerInch { get { throw new NotSupportedException(); } }
    }

    public class Legend : ILegend
    {
        public Legend()
        {
            Visible = true;
        }

        public bool Visible { get; set; }
    }

    public class ChartPanel : IPanel
    {
        internal readonly Gradient gradient = new Gradient();

        public IGradient Gradient { get { return gradient; } }
    }

    public class Gradient : IGradient
    {
        public uint StartColor { get; set; }
        public uint EndColor { get; set; }
        public EGradientDirection Direction { get; set; }
        public bool Visible { get; set; }
    }

    /// <summary>
    /// Scrolling and zooming by mouse are not offered; the settings are kept.
    /// </summary>
    public class Scroll : IScroll
    {
        public EChartScroll Enable { get; set; }
    }

    public class Zoom : IZoom
    {
        public bool Animated { get; set; }
    }

    /// <summary>
    /// Draws straight onto the chart, as the program does from its mouse-move handler; the next
    /// repaint of the chart covers it.
    /// </summary>
    public class Canvas : ICanvas
    {
        private readonly Chart chart;
        private readonly ChartPen pen = new ChartPen();
        private readonly ChartBrush brush = new ChartBrush();

        internal Canvas(Chart chart)
        {
            this.chart = chart;
        }

        IPen ICanvas.Pen { get { return pen; } }
        IBrush ICanvas.Brush { get { return brush; } }

        void ICanvas.Rectangle(int Left, int Top, int Right, int Bottom)
        {
            using (Graphics g = chart.CreateGraphics())
            {
                if (brush.Style != EBrushStyle.bsClear)
                {
                    using (Brush b = new SolidBrush(Chart.Ole(brush.Color)))
                    {
                        g.FillRectangle(b, Left, Top, Right - Left, Bottom - Top);
                    }
                }
                if (pen.Style != EChartPenStyle.psClear)
                {
                    // The outline is always black at the pen's Width, because ChartPen carries no
                    // colour; TeeChart strokes the rectangle in the canvas pen's colour.
                    using (Pen p = new Pen(Color.Black, Math.Max(1, pen.Width)))
                    {
                        g.DrawRectangle(p, Left, Top, Right - Left - 1, Bottom - Top - 1);
                    }
                }
            }
        }

        void ICanvas.TextOut(int X, int Y, string Text)
        {
            using (Graphics g = chart.CreateGraphics())
            {
                // Text is always black, in the chart's own font, with a transparent background;
                // TeeChart's TextOut uses the canvas Font and honours BackMode, while here
                // Canvas.Font and BackMode throw.
                g.DrawString(Text, chart.Font, Brushes.Black, X, Y);
            }
        }

        IChartFont ICanvas.Font { get { throw new NotSupportedException(); } }
        int ICanvas.Top { get { throw new NotSupportedException(); } }
        int ICanvas.Left { get { throw new NotSupportedException(); } }
        int ICanvas.Width { get { throw new NotSupportedException(); } }
        int ICanvas.Height { get { throw new NotSupportedException(); } }
        ECanvasBackMode ICanvas.BackMode { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        uint ICanvas.BackColor { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool ICanvas.SupportsFullRotation { get { throw new NotSupportedException(); } }
        bool ICanvas.UseBuffer { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ECanvasTextAlign ICanvas.TextAlign { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        int ICanvas.HandleDC { get { throw new NotSupportedException(); } }
        ITeePoint3D ICanvas.RotationCenter { get { throw new NotSupportedException(); } }
        int ICanvas.ChartXCenter { get { throw new NotSupportedException(); } }
        int ICanvas.ChartYCenter { get { throw new NotSupportedException(); } }
        void ICanvas.LineTo(int X, int Y) { throw new NotSupportedException(); }
        void ICanvas.MoveTo(int X, int Y) { throw new NotSupportedException(); }
        void ICanvas.Arc(int X1, int Y1, int X2, int Y2, int X3, int Y3, int X4, int Y4) { throw new NotSupportedException(); }
        void ICanvas.Ellipse(int X1, int Y1, int X2, int Y2) { throw new NotSupportedException(); }
        int ICanvas.TextHeight(string SomeText) { throw new NotSupportedException(); }
        int ICanvas.TextWidth(string SomeText) { throw new NotSupportedException(); }
        void ICanvas.ClipRectangle(int Left, int Top, int Right, int Bottom) { throw new NotSupportedException(); }
        void ICanvas.UnClipRectangle() { throw new NotSupportedException(); }
        void ICanvas.RotateLabel(int X, int Y, string St, int RotDegree) { throw new NotSupportedException(); }
        bool ICanvas.IsScreenHighColor() { throw new NotSupportedException(); }
        void ICanvas.Pie3D(int XCenter, int YCenter, int XRadius, int YRadius, int Z0, int Z1, double StartAngle, double EndAngle, bool DarkSides, bool DrawSides) { throw new NotSupportedException(); }
        void ICanvas.LineWithZ(int X0, int Y0, int X1, int Y1, int Z) { throw new NotSupportedException(); }
        void ICanvas.MoveTo3D(int X, int Y, int Z) { throw new NotSupportedException(); }
        void ICanvas.LineTo3D(int X, int Y, int Z) { throw new NotSupportedException(); }
        void ICanvas.Plane3D(int X0, int Y0, int X1, int Y1, int Z0, int Z1) { throw new NotSupportedException(); }
        void ICanvas.ZLine3D(int X, int Y, int Z0, int Z1) { throw new NotSupportedException(); }
        void ICanvas.RotateLabel3D(int X, int Y, int Z, string St, int RotDegree) { throw new NotSupportedException(); }
        void ICanvas.VertLine3D(int X, int Top, int Bottom, int Z) { throw new NotSupportedException(); }
        void ICanvas.HorizLine3D(int Left, int Right, int Y, int Z) { throw new NotSupportedException(); }
        void ICanvas.Cylinder(bool Vertical, int Left, int Top, int Right, int Bottom, int Z0, int Z1, bool DarkCover) { throw new NotSupportedException(); }
        void ICanvas.Cube(int Left, int Right, int Top, int Bottom, int Z0, int Z1, bool DarkSides) { throw new NotSupportedException(); }
        void ICanvas.EllipseWithZ(int X1, int Y1, int X2, int Y2, int Z) { throw new NotSupportedException(); }
        void ICanvas.PlaneWithZ(int X1, int Y1, int X2, int Y2, int X3, int Y3, int X4, int Y4, int Z) { throw new NotSupportedException(); }
        void ICanvas.PlaneFour3D(int X1, int Y1, int X2, int Y2, int X3, int Y3, int X4, int Y4, int Z0, int Z1) { throw new NotSupportedException(); }
        void ICanvas.RectangleWithZ(int Left, int Top, int Right, int Bottom, int Z) { throw new NotSupportedException(); }
        void ICanvas.RectangleZ(int Left, int Top, int Bottom, int Z0, int Z1) { throw new NotSupportedException(); }
        void ICanvas.TextOut3D(int X, int Y, int Z, string Text) { throw new NotSupportedException(); }
        void ICanvas.TriangleWithZ(int X1, int Y1, int X2, int Y2, int X3, int Y3, int Z) { throw new NotSupportedException(); }
        void ICanvas.Frame3D(int Left, int Top, int Right, int Bottom, uint TopColor, uint BottomColor, int Width) { throw new NotSupportedException(); }
        void ICanvas.EraseBackground(int Left, int Top, int Right, int Bottom) { throw new NotSupportedException(); }
        void ICanvas.GradientFill(int Left, int Top, int Right, int Bottom, uint StartColor, uint EndColor, EGradientDirection Direction) { throw new NotSupportedException(); }
        void ICanvas.Line(int X0, int Y0, int X1, int Y1) { throw new NotSupportedException(); }
        void ICanvas.RectangleY(int Left, int Top, int Right, int Z0, int Z1) { throw new NotSupportedException(); }
        void ICanvas.Pixels3D(int X, int Y, int Z, uint Value) { throw new NotSupportedException(); }
        void ICanvas.Cone(bool Vertical, int Left, int Top, int Right, int Bottom, int Z0, int Z1, bool Dark3D, int ConePercent) { throw new NotSupportedException(); }
        void ICanvas.Sphere(int X, int Y, int Z, double Radius) { throw new NotSupportedException(); }
        void ICanvas.Arrow(bool Filled, int X0, int Y0, int X1, int Y1, int HeadWidth, int HeadHeight, int Z) { throw new NotSupportedException(); }
        void ICanvas.Draw(int X, int Y, stdole.IPicture Image) { throw new NotSupportedException(); }
        void ICanvas.GrayScale(bool Inverted) { throw new NotSupportedException(); }
        void ICanvas.PolygonWithZ(int ArraySize, object XArray, object YArray, int Z) { throw new NotSupportedException(); }
    }

    public class ChartPen : IPen
    {
        public int Width { get; set; }
        public EChartPenStyle Style { get; set; }
    }

    public class ChartBrush : IBrush
    {
        public ChartBrush()
        {
            Color = 0xFFFFFF;
        }

        public uint Color { get; set; }
        public EBrushStyle Style { get; set; }

        void IBrush.LoadImage(string FileName) { throw new NotSupportedException(); }
        void IBrush.AssignImage(int ImageHandle) { throw new NotSupportedException(); }
        void IBrush.ClearImage() { throw new NotSupportedException(); }
    }
}
