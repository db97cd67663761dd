/*
 * Holds the arguments of each chart, preview-panel and list-box event in its own small class. The
 * constructor copies every parameter into the public field of the same name, so a handler reads
 * and writes plain fields rather than parameters. The prefix of each class name, such as
 * ITChartEvents_, ITeePreviewPanelEvents_ or ITeeListBoxEvents_, matches the event source
 * interface declared in the TeeChart namespace. The classes share no state and keep no reference
 * to any control. Every field is mutable, and nothing here validates or clamps a value, so nulls,
 * negative indexes and any double pass through unchanged.
 */
using System;

namespace AxTeeChart
{
    /// <summary>
    /// Argument classes for the events the wrappers raise: one public field per argument of the
    /// control's event, in lower case. The multicaster copies the fields of by-reference arguments
    /// back to the control after the handlers have run.
    /// </summary>
    public class ITChartEvents_OnAllowScrollEvent
    {
        /// <summary>
        /// axis is the EAxisType enum here, while the click-axis and axis-label classes hold axis
        /// as a plain int, so a value from one needs a cast before it can go into the other.
        /// </summary>
        public TeeChart.EAxisType axis;
        public double aMin;
        public double aMax;
        /// <summary>
        /// The constructor stores aMin and aMax as passed, with no check that aMin does not exceed
        /// aMax. allowScroll is a writable field like every other field here.
        /// </summary>
        public bool allowScroll;

        public ITChartEvents_OnAllowScrollEvent(TeeChart.EAxisType axis, double aMin, double aMax, bool allowScroll)
        {
            this.axis = axis;
            this.aMin = aMin;
            this.aMax = aMax;
            this.allowScroll = allowScroll;
        }
    }

    /// <summary>
    /// Carries the same button, shift, x and y fields as the background, legend and mouse-down/up
    /// classes, with axis in front. The constructor takes its parameters in that same order.
    /// </summary>
    public class ITChartEvents_OnClickAxisEvent
    {
        public int axis;
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnClickAxisEvent(int axis, TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.axis = axis;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnClickBackgroundEvent
    {
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnClickBackgroundEvent(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnClickSeriesEvent
    {
        /// <summary>
        /// Both indexes are stored without range checks, so a negative or out-of-range value is
        /// kept exactly as given.
        /// </summary>
        public int seriesIndex;
        public int valueIndex;
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnClickSeriesEvent(int seriesIndex, int valueIndex, TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.seriesIndex = seriesIndex;
            this.valueIndex = valueIndex;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnClickLegendEvent
    {
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnClickLegendEvent(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnMarkTipToolGetTextEvent
    {
        public int tool;
        /// <summary>
        /// text is stored as given, including null. No default text is substituted.
        /// </summary>
        public string text;

        public ITChartEvents_OnMarkTipToolGetTextEvent(int tool, string text)
        {
            this.tool = tool;
            this.text = text;
        }
    }

    public class ITChartEvents_OnDatabaseRecordEvent
    {
        public int seriesIndex;
        public int index;
        /// <summary>
        /// stopRetrieve is stored as passed. No field here is read-only, so a handler can overwrite
        /// it as well as the two indexes.
        /// </summary>
        public bool stopRetrieve;

        public ITChartEvents_OnDatabaseRecordEvent(int seriesIndex, int index, bool stopRetrieve)
        {
            this.seriesIndex = seriesIndex;
            this.index = index;
            this.stopRetrieve = stopRetrieve;
        }
    }

    public class ITChartEvents_OnGetAxisLabelEvent
    {
        public int axis;
        public int seriesIndex;
        public int valueIndex;
        /// <summary>
        /// labelText is the only string among the four fields, and the three ints before it are
        /// kept unchecked.
        /// </summary>
        public string labelText;

        public ITChartEvents_OnGetAxisLabelEvent(int axis, int seriesIndex, int valueIndex, string labelText)
        {
            this.axis = axis;
            this.seriesIndex = seriesIndex;
            this.valueIndex = valueIndex;
            this.labelText = labelText;
        }
    }

    public class ITChartEvents_OnGetNextAxisLabelEvent
    {
        public int axis;
        public int labelIndex;
        public double labelValue;
        public bool moreLabels;

        /// <summary>
        /// Example: new ITChartEvents_OnGetNextAxisLabelEvent(0, 2, 10.5, true) leaves axis 0,
        /// labelIndex 2, labelValue 10.5 and moreLabels true, because each parameter lands in the
        /// field of the same name.
        /// </summary>
        public ITChartEvents_OnGetNextAxisLabelEvent(int axis, int labelIndex, double labelValue, bool moreLabels)
        {
            this.axis = axis;
            this.labelIndex = labelIndex;
            this.labelValue = labelValue;
            this.moreLabels = moreLabels;
        }
    }

    public class ITChartEvents_OnGetLegendTextEvent
    {
        public int legendStyle;
        public int valueIndex;
        public string legendText;

        public ITChartEvents_OnGetLegendTextEvent(int legendStyle, int valueIndex, string legendText)
        {
            this.legendStyle = legendStyle;
            this.valueIndex = valueIndex;
            this.legendText = legendText;
        }
    }

    public class ITChartEvents_OnGetLegendPosEvent
    {
        public int itemIndex;
        public int x;
        public int y;
        /// <summary>
        /// xColor is a separate int from x. Both are stored as passed, and no relation between them
        /// is enforced.
        /// </summary>
        public int xColor;

        public ITChartEvents_OnGetLegendPosEvent(int itemIndex, int x, int y, int xColor)
        {
            this.itemIndex = itemIndex;
            this.x = x;
            this.y = y;
            this.xColor = xColor;
        }
    }

    /// <summary>
    /// Holds four separate lower-case ints named like the fields of the TeeRect struct, not a
    /// TeeRect. Nothing checks that left is below right or top below bottom.
    /// </summary>
    public class ITChartEvents_OnGetLegendRectEvent
    {
        public int left;
        public int top;
        public int right;
        public int bottom;

        public ITChartEvents_OnGetLegendRectEvent(int left, int top, int right, int bottom)
        {
            this.left = left;
            this.top = top;
            this.right = right;
            this.bottom = bottom;
        }
    }

    /// <summary>
    /// Carries int x and y alongside double xVal and yVal. The two pairs are stored independently,
    /// so nothing keeps them consistent with each other.
    /// </summary>
    public class ITChartEvents_OnCursorToolChangeEvent
    {
        public int tool;
        public int x;
        public int y;
        public double xVal;
        public double yVal;
        public int series;
        public int valueIndex;

        public ITChartEvents_OnCursorToolChangeEvent(int tool, int x, int y, double xVal, double yVal, int series, int valueIndex)
        {
            this.tool = tool;
            this.x = x;
            this.y = y;
            this.xVal = xVal;
            this.yVal = yVal;
            this.series = series;
            this.valueIndex = valueIndex;
        }
    }

    public class ITChartEvents_OnDragDropEvent
    {
        public int x;
        public int y;

        public ITChartEvents_OnDragDropEvent(int x, int y)
        {
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnDragOverEvent
    {
        public int x;
        public int y;
        /// <summary>
        /// state is the EDragState enum and accept a bool. Both are copied straight from the
        /// constructor like the coordinates.
        /// </summary>
        public TeeChart.EDragState state;
        public bool accept;

        public ITChartEvents_OnDragOverEvent(int x, int y, TeeChart.EDragState state, bool accept)
        {
            this.x = x;
            this.y = y;
            this.state = state;
            this.accept = accept;
        }
    }

    public class ITChartEvents_OnEndDragEvent
    {
        public int x;
        public int y;

        public ITChartEvents_OnEndDragEvent(int x, int y)
        {
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnMouseDownEvent
    {
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnMouseDownEvent(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Unlike the mouse-down and mouse-up classes, this one has no button field, only shift and the
    /// two coordinates.
    /// </summary>
    public class ITChartEvents_OnMouseMoveEvent
    {
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnMouseMoveEvent(TeeChart.EShiftState shift, int x, int y)
        {
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnMouseUpEvent
    {
        public TeeChart.EMouseButton button;
        public TeeChart.EShiftState shift;
        public int x;
        public int y;

        public ITChartEvents_OnMouseUpEvent(TeeChart.EMouseButton button, TeeChart.EShiftState shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class ITChartEvents_OnGetSeriesMarkEvent
    {
        public int seriesIndex;
        public int valueIndex;
        public string markText;

        public ITChartEvents_OnGetSeriesMarkEvent(int seriesIndex, int valueIndex, string markText)
        {
            this.seriesIndex = seriesIndex;
            this.valueIndex = valueIndex;
            this.markText = markText;
        }
    }

    public class ITChartEvents_OnGetSeriesPointerStyleEvent
    {
        public int seriesIndex;
        public int valueIndex;
        /// <summary>
        /// aStyle is the EPointerStyle enum, stored as passed after the two unchecked indexes.
        /// </summary>
        public TeeChart.EPointerStyle aStyle;

        public ITChartEvents_OnGetSeriesPointerStyleEvent(int seriesIndex, int valueIndex, TeeChart.EPointerStyle aStyle)
        {
            this.seriesIndex = seriesIndex;
            this.valueIndex = valueIndex;
            this.aStyle = aStyle;
        }
    }

    public class ITChartEvents_OnGetSeriesContourLevelEvent
    {
        public int seriesIndex;
        public int levelIndex;
        public double levelValue;
        /// <summary>
        /// levelColor is a uint, the same unsigned type the chart class uses for its OLE_COLOR
        /// values, so a color held as a signed int needs a cast before it is assigned here.
        /// </summary>
        public uint levelColor;

        public ITChartEvents_OnGetSeriesContourLevelEvent(int seriesIndex, int levelIndex, double levelValue, uint levelColor)
        {
            this.seriesIndex = seriesIndex;
            this.levelIndex = levelIndex;
            this.levelValue = levelValue;
            this.levelColor = levelColor;
        }
    }

    /// <summary>
    /// Has the same single seriesIndex field as the after-draw-values class below, so the two
    /// differ only by type, not by shape.
    /// </summary>
    public class ITChartEvents_OnSeriesBeforeDrawValuesEvent
    {
        public int seriesIndex;

        public ITChartEvents_OnSeriesBeforeDrawValuesEvent(int seriesIndex)
        {
            this.seriesIndex = seriesIndex;
        }
    }

    public class ITChartEvents_OnSeriesAfterDrawValuesEvent
    {
        public int seriesIndex;

        public ITChartEvents_OnSeriesAfterDrawValuesEvent(int seriesIndex)
        {
            this.seriesIndex = seriesIndex;
        }
    }

    public class ITChartEvents_OnCalendarSeriesChangeEvent
    {
        /// <summary>
        /// This field is named series rather than seriesIndex, as in the cursor-tool class, and
        /// value is a double stored unchanged.
        /// </summary>
        public int series;
        public double value;

        public ITChartEvents_OnCalendarSeriesChangeEvent(int series, double value)
        {
            this.series = series;
            this.value = value;
        }
    }

    public class ITChartEvents_OnSeriesBeforeAddEvent
    {
        public int seriesIndex;
        public bool moreValues;

        /// <summary>
        /// moreValues follows seriesIndex in both the field order and the constructor order.
        /// </summary>
        public ITChartEvents_OnSeriesBeforeAddEvent(int seriesIndex, bool moreValues)
        {
            this.seriesIndex = seriesIndex;
            this.moreValues = moreValues;
        }
    }

    /// <summary>
    /// The only class here for the preview panel's margin event. disableProportional comes before
    /// the four margins, in the constructor as well, and the margins are not checked against each
    /// other.
    /// </summary>
    public class ITeePreviewPanelEvents_OnChangeMarginsEvent
    {
        public bool disableProportional;
        public int left;
        public int top;
        public int right;
        public int bottom;

        public ITeePreviewPanelEvents_OnChangeMarginsEvent(bool disableProportional, int left, int top, int right, int bottom)
        {
            this.disableProportional = disableProportional;
            this.left = left;
            this.top = top;
            this.right = right;
            this.bottom = bottom;
        }
    }

    /// <summary>
    /// The only list-box argument class, and it carries just the series index.
    /// </summary>
    public class ITeeListBoxEvents_OnDblClickSeriesEvent
    {
        public int seriesIndex;

        public ITeeListBoxEvents_OnDblClickSeriesEvent(int seriesIndex)
        {
            this.seriesIndex = seriesIndex;
        }
    }
}
