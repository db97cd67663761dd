namespace TeeChart
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///The ITChartEvents_SinkHelper class.
    ///</summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ITChartEvents_SinkHelper : ITChartEvents
    {
        public ITChartEvents_OnNearestToolChangeEventHandler m_OnNearestToolChangeDelegate;
        
        public ITChartEvents_OnSeriesBeforeAddEventHandler m_OnSeriesBeforeAddDelegate;
        
        public ITChartEvents_OnCalendarSeriesChangeEventHandler m_OnCalendarSeriesChangeDelegate;
        
        public ITChartEvents_OnDrawLineToolSelectLineEventHandler m_OnDrawLineToolSelectLineDelegate;
        
        public ITChartEvents_OnDrawLineToolDraggedLineEventHandler m_OnDrawLineToolDraggedLineDelegate;
        
        public ITChartEvents_OnDrawLineToolNewLineEventHandler m_OnDrawLineToolNewLineDelegate;
        
        public ITChartEvents_OnDrawLineToolLineDragEventHandler m_OnDrawLineToolLineDragDelegate;
        
        public ITChartEvents_OnCursorToolChangeEventHandler m_OnCursorToolChangeDelegate;
        
        public ITChartEvents_OnMarkTipToolGetTextEventHandler m_OnMarkTipToolGetTextDelegate;
        
        public ITChartEvents_OnSeriesAfterDrawValuesEventHandler m_OnSeriesAfterDrawValuesDelegate;
        
        public ITChartEvents_OnSeriesBeforeDrawValuesEventHandler m_OnSeriesBeforeDrawValuesDelegate;
        
        public ITChartEvents_OnBeforeDrawChartEventHandler m_OnBeforeDrawChartDelegate;
        
        public ITChartEvents_OnGetSeriesContourLevelEventHandler m_OnGetSeriesContourLevelDelegate;
        
        public ITChartEvents_OnGetSeriesPointerStyleEventHandler m_OnGetSeriesPointerStyleDelegate;
        
        public ITChartEvents_OnGetSeriesMarkEventHandler m_OnGetSeriesMarkDelegate;
        
        public ITChartEvents_OnTimerEventHandler m_OnTimerDelegate;
        
        public ITChartEvents_OnDatabaseRecordEventHandler m_OnDatabaseRecordDelegate;
        
        public ITChartEvents_OnGetLegendTextEventHandler m_OnGetLegendTextDelegate;
        
        public ITChartEvents_OnGetLegendPosEventHandler m_OnGetLegendPosDelegate;
        
        public ITChartEvents_OnAllowScrollEventHandler m_OnAllowScrollDelegate;
        
        public ITChartEvents_OnZoomEventHandler m_OnZoomDelegate;
        
        public ITChartEvents_OnUndoZoomEventHandler m_OnUndoZoomDelegate;
        
        public ITChartEvents_OnStartDragEventHandler m_OnStartDragDelegate;
        
        public ITChartEvents_OnScrollEventHandler m_OnScrollDelegate;
        
        public ITChartEvents_OnResizeEventHandler m_OnResizeDelegate;
        
        public ITChartEvents_OnPageChangeEventHandler m_OnPageChangeDelegate;
        
        public ITChartEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;
        
        public ITChartEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;
        
        public ITChartEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;
        
        public ITChartEvents_OnGetNextAxisLabelEventHandler m_OnGetNextAxisLabelDelegate;
        
        public ITChartEvents_OnGetLegendRectEventHandler m_OnGetLegendRectDelegate;
        
        public ITChartEvents_OnGetAxisLabelEventHandler m_OnGetAxisLabelDelegate;
        
        public ITChartEvents_OnExitEventHandler m_OnExitDelegate;
        
        public ITChartEvents_OnEnterEventHandler m_OnEnterDelegate;
        
        public ITChartEvents_OnEndDragEventHandler m_OnEndDragDelegate;
        
        public ITChartEvents_OnDragOverEventHandler m_OnDragOverDelegate;
        
        public ITChartEvents_OnDragDropEventHandler m_OnDragDropDelegate;
        
        public ITChartEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public ITChartEvents_OnClickSeriesEventHandler m_OnClickSeriesDelegate;
        
        public ITChartEvents_OnClickLegendEventHandler m_OnClickLegendDelegate;
        
        public ITChartEvents_OnClickBackgroundEventHandler m_OnClickBackgroundDelegate;
        
        public ITChartEvents_OnClickAxisEventHandler m_OnClickAxisDelegate;
        
        public ITChartEvents_OnClickEventHandler m_OnClickDelegate;
        
        public ITChartEvents_OnBeforeDrawAxesEventHandler m_OnBeforeDrawAxesDelegate;
        
        public ITChartEvents_OnBeforeDrawSeriesEventHandler m_OnBeforeDrawSeriesDelegate;
        
        public ITChartEvents_OnAfterDrawEventHandler m_OnAfterDrawDelegate;
        
        public int m_dwCookie;

        internal ITChartEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnNearestToolChangeDelegate = null;
            m_OnSeriesBeforeAddDelegate = null;
            m_OnCalendarSeriesChangeDelegate = null;
            m_OnDrawLineToolSelectLineDelegate = null;
            m_OnDrawLineToolDraggedLineDelegate = null;
            m_OnDrawLineToolNewLineDelegate = null;
            m_OnDrawLineToolLineDragDelegate = null;
            m_OnCursorToolChangeDelegate = null;
            m_OnMarkTipToolGetTextDelegate = null;
            m_OnSeriesAfterDrawValuesDelegate = null;
            m_OnSeriesBeforeDrawValuesDelegate = null;
            m_OnBeforeDrawChartDelegate = null;
            m_OnGetSeriesContourLevelDelegate = null;
            m_OnGetSeriesPointerStyleDelegate = null;
            m_OnGetSeriesMarkDelegate = null;
            m_OnTimerDelegate = null;
            m_OnDatabaseRecordDelegate = null;
            m_OnGetLegendTextDelegate = null;
            m_OnGetLegendPosDelegate = null;
            m_OnAllowScrollDelegate = null;
            m_OnZoomDelegate = null;
            m_OnUndoZoomDelegate = null;
            m_OnStartDragDelegate = null;
            m_OnScrollDelegate = null;
            m_OnResizeDelegate = null;
            m_OnPageChangeDelegate = null;
            m_OnMouseUpDelegate = null;
            m_OnMouseMoveDelegate = null;
            m_OnMouseDownDelegate = null;
            m_OnGetNextAxisLabelDelegate = null;
            m_OnGetLegendRectDelegate = null;
            m_OnGetAxisLabelDelegate = null;
            m_OnExitDelegate = null;
            m_OnEnterDelegate = null;
            m_OnEndDragDelegate = null;
            m_OnDragOverDelegate = null;
            m_OnDragDropDelegate = null;
            m_OnDblClickDelegate = null;
            m_OnClickSeriesDelegate = null;
            m_OnClickLegendDelegate = null;
            m_OnClickBackgroundDelegate = null;
            m_OnClickAxisDelegate = null;
            m_OnClickDelegate = null;
            m_OnBeforeDrawAxesDelegate = null;
            m_OnBeforeDrawSeriesDelegate = null;
            m_OnAfterDrawDelegate = null;
        }
        
        public void OnNearestToolChange()
        {
            if ((m_OnNearestToolChangeDelegate != null))
            {
                m_OnNearestToolChangeDelegate();
            }
        }

        public void OnSeriesBeforeAdd(int a, ref bool b)
        {
            if ((m_OnSeriesBeforeAddDelegate != null))
            {
                m_OnSeriesBeforeAddDelegate(a, ref b);
            }
        }

        public void OnCalendarSeriesChange(int a, double b)
        {
            if ((m_OnCalendarSeriesChangeDelegate != null))
            {
                m_OnCalendarSeriesChangeDelegate(a, b);
            }
        }

        public void OnDrawLineToolSelectLine()
        {
            if ((m_OnDrawLineToolSelectLineDelegate != null))
            {
                m_OnDrawLineToolSelectLineDelegate();
            }
        }

        public void OnDrawLineToolDraggedLine()
        {
            if ((m_OnDrawLineToolDraggedLineDelegate != null))
            {
                m_OnDrawLineToolDraggedLineDelegate();
            }
        }

        public void OnDrawLineToolNewLine()
        {
            if ((m_OnDrawLineToolNewLineDelegate != null))
            {
                m_OnDrawLineToolNewLineDelegate();
            }
        }

        public void OnDrawLineToolLineDrag()
        {
            if ((m_OnDrawLineToolLineDragDelegate != null))
            {
                m_OnDrawLineToolLineDragDelegate();
            }
        }

        public void OnCursorToolChange(int a, int b, int c, double d, double e, int f, int g)
        {
            if ((m_OnCursorToolChangeDelegate != null))
            {
                m_OnCursorToolChangeDelegate(a, b, c, d, e, f, g);
            }
        }

        public void OnMarkTipToolGetText(int a, ref string b)
        {
            if ((m_OnMarkTipToolGetTextDelegate != null))
            {
                m_OnMarkTipToolGetTextDelegate(a, ref b);
            }
        }

        public void OnSeriesAfterDrawValues(int a)
        {
            if ((m_OnSeriesAfterDrawValuesDelegate != null))
            {
                m_OnSeriesAfterDrawValuesDelegate(a);
            }
        }

        public void OnSeriesBeforeDrawValues(int a)
        {
            if ((m_OnSeriesBeforeDrawValuesDelegate != null))
            {
                m_OnSeriesBeforeDrawValuesDelegate(a);
            }
        }

        public void OnBeforeDrawChart()
        {
            if ((m_OnBeforeDrawChartDelegate != null))
            {
                m_OnBeforeDrawChartDelegate();
            }
        }

        public void OnGetSeriesContourLevel(int a, int b, ref double c, ref uint d)
        {
            if ((m_OnGetSeriesContourLevelDelegate != null))
            {
                m_OnGetSeriesContourLevelDelegate(a, b, ref c, ref d);
            }
        }

        public void OnGetSeriesPointerStyle(int a, int b, ref EPointerStyle c)
        {
            if ((m_OnGetSeriesPointerStyleDelegate != null))
            {
                m_OnGetSeriesPointerStyleDelegate(a, b, ref c);
            }
        }

        public void OnGetSeriesMark(int a, int b, ref string c)
        {
            if ((m_OnGetSeriesMarkDelegate != null))
            {
                m_OnGetSeriesMarkDelegate(a, b, ref c);
            }
        }

        public void OnTimer()
        {
            if ((m_OnTimerDelegate != null))
            {
                m_OnTimerDelegate();
            }
        }

        public void OnDatabaseRecord(int a, int b, ref bool c)
        {
            if ((m_OnDatabaseRecordDelegate != null))
            {
                m_OnDatabaseRecordDelegate(a, b, ref c);
            }
        }

        public void OnGetLegendText(int a, int b, ref string c)
        {
            if ((m_OnGetLegendTextDelegate != null))
            {
                m_OnGetLegendTextDelegate(a, b, ref c);
            }
        }

        public void OnGetLegendPos(int a, ref int b, ref int c, ref int d)
        {
            if ((m_OnGetLegendPosDelegate != null))
            {
                m_OnGetLegendPosDelegate(a, ref b, ref c, ref d);
            }
        }

        public void OnAllowScroll(EAxisType a, ref double b, ref double c, ref bool d)
        {
            if ((m_OnAllowScrollDelegate != null))
            {
                m_OnAllowScrollDelegate(a, ref b, ref c, ref d);
            }
        }

        public void OnZoom()
        {
            if ((m_OnZoomDelegate != null))
            {
                m_OnZoomDelegate();
            }
        }

        public void OnUndoZoom()
        {
            if ((m_OnUndoZoomDelegate != null))
            {
                m_OnUndoZoomDelegate();
            }
        }

        public void OnStartDrag()
        {
            if ((m_OnStartDragDelegate != null))
            {
                m_OnStartDragDelegate();
            }
        }

        public void OnScroll()
        {
            if ((m_OnScrollDelegate != null))
            {
                m_OnScrollDelegate();
            }
        }

        public void OnResize()
        {
            if ((m_OnResizeDelegate != null))
            {
                m_OnResizeDelegate();
            }
        }

        public void OnPageChange()
        {
            if ((m_OnPageChangeDelegate != null))
            {
                m_OnPageChangeDelegate();
            }
        }

        public void OnMouseUp(EMouseButton a, EShiftState b, int c, int d)
        {
            if ((m_OnMouseUpDelegate != null))
            {
                m_OnMouseUpDelegate(a, b, c, d);
            }
        }

        public void OnMouseMove(EShiftState a, int b, int c)
        {
            if ((m_OnMouseMoveDelegate != null))
            {
                m_OnMouseMoveDelegate(a, b, c);
            }
        }

        public void OnMouseDown(EMouseButton a, EShiftState b, int c, int d)
        {
            if ((m_OnMouseDownDelegate != null))
            {
                m_OnMouseDownDelegate(a, b, c, d);
            }
        }

        public void OnGetNextAxisLabel(int a, int b, ref double c, ref bool d)
        {
            if ((m_OnGetNextAxisLabelDelegate != null))
            {
                m_OnGetNextAxisLabelDelegate(a, b, ref c, ref d);
            }
        }

        public void OnGetLegendRect(ref int a, ref int b, ref int c, ref int d)
        {
            if ((m_OnGetLegendRectDelegate != null))
            {
                m_OnGetLegendRectDelegate(ref a, ref b, ref c, ref d);
            }
        }

        public void OnGetAxisLabel(int a, int b, int c, ref string d)
        {
            if ((m_OnGetAxisLabelDelegate != null))
            {
                m_OnGetAxisLabelDelegate(a, b, c, ref d);
            }
        }

        public void OnExit()
        {
            if ((m_OnExitDelegate != null))
            {
                m_OnExitDelegate();
            }
        }

        public void OnEnter()
        {
            if ((m_OnEnterDelegate != null))
            {
                m_OnEnterDelegate();
            }
        }

        public void OnEndDrag(int a, int b)
        {
            if ((m_OnEndDragDelegate != null))
            {
                m_OnEndDragDelegate(a, b);
            }
        }

        public void OnDragOver(int a, int b, EDragState c, ref bool d)
        {
            if ((m_OnDragOverDelegate != null))
            {
                m_OnDragOverDelegate(a, b, c, ref d);
            }
        }

        public void OnDragDrop(int a, int b)
        {
            if ((m_OnDragDropDelegate != null))
            {
                m_OnDragDropDelegate(a, b);
            }
        }

        public void OnDblClick()
        {
            if ((m_OnDblClickDelegate != null))
            {
                m_OnDblClickDelegate();
            }
        }

        public void OnClickSeries(int a, int b, EMouseButton c, EShiftState d, int e, int f)
        {
            if ((m_OnClickSeriesDelegate != null))
            {
                m_OnClickSeriesDelegate(a, b, c, d, e, f);
            }
        }

        public void OnClickLegend(EMouseButton a, EShiftState b, int c, int d)
        {
            if ((m_OnClickLegendDelegate != null))
            {
                m_OnClickLegendDelegate(a, b, c, d);
            }
        }

        public void OnClickBackground(EMouseButton a, EShiftState b, int c, int d)
        {
            if ((m_OnClickBackgroundDelegate != null))
            {
                m_OnClickBackgroundDelegate(a, b, c, d);
            }
        }

        public void OnClickAxis(int a, EMouseButton b, EShiftState c, int d, int e)
        {
            if ((m_OnClickAxisDelegate != null))
            {
                m_OnClickAxisDelegate(a, b, c, d, e);
            }
        }

        public void OnClick()
        {
            if ((m_OnClickDelegate != null))
            {
                m_OnClickDelegate();
            }
        }

        public void OnBeforeDrawAxes()
        {
            if ((m_OnBeforeDrawAxesDelegate != null))
            {
                m_OnBeforeDrawAxesDelegate();
            }
        }

        public void OnBeforeDrawSeries()
        {
            if ((m_OnBeforeDrawSeriesDelegate != null))
            {
                m_OnBeforeDrawSeriesDelegate();
            }
        }

        public void OnAfterDraw()
        {
            if ((m_OnAfterDrawDelegate != null))
            {
                m_OnAfterDrawDelegate();
            }
        }
    }
}
