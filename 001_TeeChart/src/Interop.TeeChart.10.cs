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
        
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Repaint();
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddChart([In()] [MarshalAs(UnmanagedType.Interface)] TChart Value);
        
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintPage();
        
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddChartLink([In()] int Value);
    }
    
    [TypeLibType(((short)(34)))]
    [Guid("B6C10530-FB89-11D4-93C9-006008A7EED4")]
    [ClassInterface(((short)(0)))]
    [ComImport()]
    public class TeeEditorClass : ITeeEditor, TeeEditor
    {
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowEditor();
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
    }
    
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
        
        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ExchangeSeries([In()] int Series1, [In()] int Series2);
        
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
        
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveSeries([In()] int SeriesIndex);
        
        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Repaint();
        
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
        
        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EditOneSeries([In()] int SeriesIndex);
        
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
        
        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ISeries Series([In()] int SeriesIndex);
    }
    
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
    }
    
    /// <summary>
    /// Four 32-bit ints in declaration order with 4-byte packing, so the managed layout matches the
    /// control's rectangle field for field; reordering or adding fields breaks marshaling.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    [Guid("105CD928-ED20-11D4-93AC-006008A7EED4")]
    public struct TeeRect
    {
        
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
        
        public int X;
        
        public int Y;
    }
}
