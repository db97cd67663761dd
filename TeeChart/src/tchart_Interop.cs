/*
 * Declares the managed side of the chart control's COM event interface, ITChartEvents, and
 * delegate types whose parameter lists match interface members of the same name. The interface is
 * imported, not defined here. Its Guid and IDispatch-only layout let a managed object that
 * implements it be reached as an event sink, and calls arrive by DispId rather than by declaration
 * order. Parameters marked only In carry data from the caller. Parameters marked In and Out are
 * passed by ref, so a handler reads the caller's value and whatever it leaves there is what the
 * caller reads back; this is how handlers supply text, geometry or a yes/no answer. The delegates
 * hold no state and share nothing with the interface beyond their signatures.
 */
namespace TeeChart {
	/// <summary>
	/// Handler delegate types take the same parameters as the interface member of the same name.
	/// ComVisible(false) keeps them out of any exported type library, so COM only sees
	/// the ITChartEvents members.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnAfterDrawEventHandler();
	
	/// <summary>
	/// Axis is input only, while AMin, AMax and AllowScroll are ref: the handler sees the values
	/// the caller passed, and the caller reads back whatever the handler leaves in them. For
	/// example, a handler that changes AMin from -5 to 0 returns 0, and one that sets AllowScroll
	/// to false returns false.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnAllowScrollEventHandler([System.Runtime.InteropServices.In] TeeChart.EAxisType Axis, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double AMin, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double AMax, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool AllowScroll);
	
	/// <summary>
	/// Takes no arguments and returns nothing, so a handler bound to it can only react and has no
	/// channel to hand a value back.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnBeforeDrawAxesEventHandler();
	
	/// <summary>
	/// Parameterless like the other drawing-stage delegates, so one method with no parameters can
	/// be bound to any of them.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnBeforeDrawChartEventHandler();
	
	/// <summary>
	/// Carries no arguments, so nothing identifies which series is involved; a handler has only the
	/// fact that it was called.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnBeforeDrawSeriesEventHandler();
	
	/// <summary>
	/// Both arguments are input only; assigning to Value inside a handler changes only the local
	/// copy and never reaches the caller.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnCalendarSeriesChangeEventHandler([System.Runtime.InteropServices.In] int Series, [System.Runtime.InteropServices.In] double Value);
	
	/// <summary>
	/// Axis is a plain int here, whereas the scroll delegate receives a TeeChart.EAxisType, so a
	/// handler shared between the two cannot take one axis type for both. Button and Shift arrive
	/// as the TeeChart enums and X and Y as ints, all input only.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnClickAxisEventHandler([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// Has the same parameter list as the legend-click delegate, so one method taking
	/// (EMouseButton, EShiftState, int, int) can be bound to either.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnClickBackgroundEventHandler([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// Unlike the other click delegates, this one passes no button, shift state or position.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnClickEventHandler();
	
	/// <summary>
	/// Matches the background-click delegate parameter for parameter; the two differ only in which
	/// event they are attached to.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnClickLegendEventHandler([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// Prefixes the usual four mouse arguments with SeriesIndex and ValueIndex. All six are input
	/// only, so the order here must match the interface member exactly for a handler to line up.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnClickSeriesEventHandler([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// Mixes int X and Y with double XVal and YVal and then two more ints. All seven are input
	/// only, and the positional order is the contract, so swapping XVal and YVal would silently mix
	/// up the values.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnCursorToolChangeEventHandler([System.Runtime.InteropServices.In] int Tool, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y, [System.Runtime.InteropServices.In] double XVal, [System.Runtime.InteropServices.In] double YVal, [System.Runtime.InteropServices.In] int Series, [System.Runtime.InteropServices.In] int ValueIndex);
	
	/// <summary>
	/// StopRetrieve is ref: a handler that sets it to true hands true back, and one that leaves it
	/// untouched returns the value the caller passed in.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDatabaseRecordEventHandler([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int Index, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool StopRetrieve);
	
	/// <summary>
	/// Parameterless, so it gives no position, unlike the mouse-button delegates.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDblClickEventHandler();
	
	/// <summary>
	/// Same (int X, int Y) shape as the end-drag delegate, so a single method can serve both.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDragDropEventHandler([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// X, Y and State are input only. Accept is ref, so its value after the handler returns is what
	/// the caller reads back.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDragOverEventHandler([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y, [System.Runtime.InteropServices.In] TeeChart.EDragState State, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool Accept);
	
	/// <summary>
	/// Line-tool notification with no arguments; this and the next three differ only in the event
	/// they are bound to.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDrawLineToolDraggedLineEventHandler();
	
	/// <summary>
	/// Carries no line identity or coordinates, so a handler learns only that this event occurred.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDrawLineToolLineDragEventHandler();
	
	/// <summary>
	/// No parameters, and so no way to veto or alter anything through this signature.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDrawLineToolNewLineEventHandler();
	
	/// <summary>
	/// Parameterless like the other three line-tool delegates, so a single no-argument method can
	/// be attached to all four.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnDrawLineToolSelectLineEventHandler();
	
	/// <summary>
	/// Takes the same two ints as the drag-drop delegate; both are input only.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnEndDragEventHandler([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
	
	/// <summary>
	/// Parameterless, like the exit delegate it pairs with.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnEnterEventHandler();
	
	/// <summary>
	/// Carries nothing in either direction, so a handler can only observe.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnExitEventHandler();
	
	/// <summary>
	/// LabelText is a ref string marshalled as a COM BSTR, so a handler can replace it. For
	/// example, assigning "Q1" makes the caller read "Q1" back. Axis, SeriesIndex and ValueIndex
	/// are input only.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetAxisLabelEventHandler([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string LabelText);
	
	/// <summary>
	/// ItemIndex is input only, while X, Y and XColor are ref ints that the handler may overwrite
	/// before returning.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetLegendPosEventHandler([System.Runtime.InteropServices.In] int ItemIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Y, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int XColor);
	
	/// <summary>
	/// All four edges are ref ints. Given Left 10 and Right 110, a handler that sets Right to 210
	/// returns 210 while Left stays 10 unless it is also changed.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetLegendRectEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Left, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Top, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Right, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Bottom);
	
	/// <summary>
	/// LegendStyle is an int rather than an enum. LegendText is a ref BSTR string that the handler
	/// may replace.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetLegendTextEventHandler([System.Runtime.InteropServices.In] int LegendStyle, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string LegendText);
	
	/// <summary>
	/// LabelIndex is input only. LabelValue and MoreLabels are ref, so the caller reads back both
	/// the value and the boolean the handler leaves.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetNextAxisLabelEventHandler([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] int LabelIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double LabelValue, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool MoreLabels);
	
	/// <summary>
	/// LevelColor is a ref uint. ComAliasName only records that the COM type is stdole.OLE_COLOR,
	/// so managed code sees a plain 32-bit unsigned value. LevelValue is a ref double.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void ITChartEvents_OnGetSeriesContourLevelEventHandler([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int LevelIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double LevelValue, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] ref uint LevelColor);
	
	/// <summary>
	/// ComImport plus this Guid means the runtime uses the Guid as the interface identifier when a
	/// COM caller asks an object for ITChartEvents. Changing it makes that request fail.
	/// InterfaceIsIDispatch routes every call through IDispatch by DispId, so reordering members is
	/// harmless, but renumbering a DispId breaks the binding. A class implementing this interface
	/// must implement all 46 members.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.Guid("B6C10487-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
	public interface ITChartEvents {
		/// <summary>
		/// DispId 1 ties this member to the caller's dispatch number. It is parameterless, so the
		/// call carries no data.
		/// </summary>
		[System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterDraw();
		
		/// <summary>
		/// DispId 29 is declared second, which shows that declaration order and DispId are
		/// independent.
		/// </summary>
		[System.Runtime.InteropServices.DispId(29)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeDrawSeries();
		
		/// <summary>
		/// DispId 30. Like the other drawing-stage members, it takes no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispId(30)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeDrawAxes();
		
		/// <summary>
		/// DispId 3. It carries no position or button, unlike the click members that follow.
		/// </summary>
		[System.Runtime.InteropServices.DispId(3)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClick();
		
		/// <summary>
		/// Axis is an int here but an EAxisType in OnAllowScroll, so the two members do not share a
		/// parameter type for the axis.
		/// </summary>
		[System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClickAxis([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// Button, Shift, X and Y are all input only. The same four parameters appear in
		/// OnClickLegend, OnMouseDown and OnMouseUp.
		/// </summary>
		[System.Runtime.InteropServices.DispId(5)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClickBackground([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// DispId 6, with the same four input-only parameters as OnClickBackground.
		/// </summary>
		[System.Runtime.InteropServices.DispId(6)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClickLegend([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// The two indices come before the mouse arguments, and the positional order must match the
		/// caller's.
		/// </summary>
		[System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClickSeries([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// DispId 8, parameterless.
		/// </summary>
		[System.Runtime.InteropServices.DispId(8)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDblClick();
		
		/// <summary>
		/// X and Y are input only, giving the same shape as OnEndDrag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDragDrop([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// Accept is the only ref parameter; the caller reads back the value the implementation
		/// leaves in it.
		/// </summary>
		[System.Runtime.InteropServices.DispId(10)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDragOver([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y, [System.Runtime.InteropServices.In] TeeChart.EDragState State, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool Accept);
		
		/// <summary>
		/// DispId 11. Unlike OnStartDrag, it receives a position.
		/// </summary>
		[System.Runtime.InteropServices.DispId(11)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnEndDrag([System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// DispId 12, parameterless, paired with OnExit at 13.
		/// </summary>
		[System.Runtime.InteropServices.DispId(12)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnEnter();
		
		/// <summary>
		/// DispId 13, with no arguments in either direction.
		/// </summary>
		[System.Runtime.InteropServices.DispId(13)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnExit();
		
		/// <summary>
		/// DispId 14. LabelText is a ref BSTR string, so an implementation can replace it in place.
		/// </summary>
		[System.Runtime.InteropServices.DispId(14)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetAxisLabel([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string LabelText);
		
		/// <summary>
		/// DispId 16 sits between OnGetLegendPos (15) and OnGetLegendText (17), which are declared
		/// further down.
		/// </summary>
		[System.Runtime.InteropServices.DispId(16)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetLegendRect([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Left, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Top, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Right, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Bottom);
		
		/// <summary>
		/// LabelValue and MoreLabels are ref, so the implementation answers the caller through
		/// both.
		/// </summary>
		[System.Runtime.InteropServices.DispId(18)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetNextAxisLabel([System.Runtime.InteropServices.In] int Axis, [System.Runtime.InteropServices.In] int LabelIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double LabelValue, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool MoreLabels);
		
		/// <summary>
		/// DispIds 19, 20 and 21 cover down, move and up. Only down and up receive a Button.
		/// </summary>
		[System.Runtime.InteropServices.DispId(19)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseDown([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// There is no Button parameter and Shift comes first, so this signature differs from
		/// OnMouseDown and OnMouseUp.
		/// </summary>
		[System.Runtime.InteropServices.DispId(20)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseMove([System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// Same parameter list as OnMouseDown, so one method body can serve both.
		/// </summary>
		[System.Runtime.InteropServices.DispId(21)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseUp([System.Runtime.InteropServices.In] TeeChart.EMouseButton Button, [System.Runtime.InteropServices.In] TeeChart.EShiftState Shift, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y);
		
		/// <summary>
		/// DispId 22, parameterless.
		/// </summary>
		[System.Runtime.InteropServices.DispId(22)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPageChange();
		
		/// <summary>
		/// DispId 23. No new size is passed, so an implementation gets only the notification.
		/// </summary>
		[System.Runtime.InteropServices.DispId(23)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnResize();
		
		/// <summary>
		/// DispId 24 carries nothing, whereas OnAllowScroll is the member that can change a range.
		/// </summary>
		[System.Runtime.InteropServices.DispId(24)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnScroll();
		
		/// <summary>
		/// DispId 25, with no position, unlike OnEndDrag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(25)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnStartDrag();
		
		/// <summary>
		/// DispId 26, parameterless, beside OnZoom at 27.
		/// </summary>
		[System.Runtime.InteropServices.DispId(26)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnUndoZoom();
		
		/// <summary>
		/// DispId 27. No range is passed with it.
		/// </summary>
		[System.Runtime.InteropServices.DispId(27)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnZoom();
		
		/// <summary>
		/// DispId 2 is declared after 27. AMin, AMax and AllowScroll are ref; for example, setting
		/// AMax from 100 to 50 returns 50 to the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAllowScroll([System.Runtime.InteropServices.In] TeeChart.EAxisType Axis, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double AMin, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double AMax, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool AllowScroll);
		
		/// <summary>
		/// DispId 15. X, Y and XColor are ref ints that the implementation may overwrite; ItemIndex
		/// is input only.
		/// </summary>
		[System.Runtime.InteropServices.DispId(15)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetLegendPos([System.Runtime.InteropServices.In] int ItemIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Y, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int XColor);
		
		/// <summary>
		/// DispId 17. LegendText is a ref BSTR string, and LegendStyle is passed as an int.
		/// </summary>
		[System.Runtime.InteropServices.DispId(17)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetLegendText([System.Runtime.InteropServices.In] int LegendStyle, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string LegendText);
		
		/// <summary>
		/// StopRetrieve is ref; setting it to true hands true back to the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispId(28)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDatabaseRecord([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int Index, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool StopRetrieve);
		
		/// <summary>
		/// DispId 31, with no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispId(31)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnTimer();
		
		/// <summary>
		/// DispId 32. MarkText is a ref BSTR string, so the implementation can supply different
		/// text for a given SeriesIndex and ValueIndex.
		/// </summary>
		[System.Runtime.InteropServices.DispId(32)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetSeriesMark([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string MarkText);
		
		/// <summary>
		/// AStyle is a ref TeeChart.EPointerStyle, so the implementation returns an enum value per
		/// point, identified by SeriesIndex and ValueIndex.
		/// </summary>
		[System.Runtime.InteropServices.DispId(33)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetSeriesPointerStyle([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int ValueIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref TeeChart.EPointerStyle AStyle);
		
		/// <summary>
		/// LevelColor is a ref uint aliased to stdole.OLE_COLOR, and LevelValue is a ref double;
		/// both flow back to the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispId(34)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetSeriesContourLevel([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In] int LevelIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double LevelValue, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] ref uint LevelColor);
		
		/// <summary>
		/// DispId 39 is the highest number before the cursor and line-tool members.
		/// </summary>
		[System.Runtime.InteropServices.DispId(39)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeDrawChart();
		
		/// <summary>
		/// DispId 36, while its after-drawing counterpart is 35, so the numbers run opposite to the
		/// declaration order.
		/// </summary>
		[System.Runtime.InteropServices.DispId(36)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnSeriesBeforeDrawValues([System.Runtime.InteropServices.In] int SeriesIndex);
		
		/// <summary>
		/// DispId 35. SeriesIndex is input only.
		/// </summary>
		[System.Runtime.InteropServices.DispId(35)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnSeriesAfterDrawValues([System.Runtime.InteropServices.In] int SeriesIndex);
		
		/// <summary>
		/// DispId 37. Text is a ref BSTR string the implementation may replace, and Tool is an int.
		/// </summary>
		[System.Runtime.InteropServices.DispId(37)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMarkTipToolGetText([System.Runtime.InteropServices.In] int Tool, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Text);
		
		/// <summary>
		/// Seven input-only parameters; XVal and YVal are doubles and the rest are ints.
		/// </summary>
		[System.Runtime.InteropServices.DispId(40)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCursorToolChange([System.Runtime.InteropServices.In] int Tool, [System.Runtime.InteropServices.In] int X, [System.Runtime.InteropServices.In] int Y, [System.Runtime.InteropServices.In] double XVal, [System.Runtime.InteropServices.In] double YVal, [System.Runtime.InteropServices.In] int Series, [System.Runtime.InteropServices.In] int ValueIndex);
		
		/// <summary>
		/// DispIds 41 to 44 belong to the four line-tool members, and none of them takes an
		/// argument.
		/// </summary>
		[System.Runtime.InteropServices.DispId(41)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDrawLineToolLineDrag();
		
		/// <summary>
		/// DispId 42, parameterless.
		/// </summary>
		[System.Runtime.InteropServices.DispId(42)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDrawLineToolNewLine();
		
		/// <summary>
		/// DispId 43 is declared after 42 but before 44; only the numbers matter for dispatch.
		/// </summary>
		[System.Runtime.InteropServices.DispId(43)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDrawLineToolDraggedLine();
		
		/// <summary>
		/// DispId 44, with no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispId(44)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDrawLineToolSelectLine();
		
		/// <summary>
		/// DispId 38. Series and Value are input only, so changes made to them do not return.
		/// </summary>
		[System.Runtime.InteropServices.DispId(38)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCalendarSeriesChange([System.Runtime.InteropServices.In] int Series, [System.Runtime.InteropServices.In] double Value);
		
		/// <summary>
		/// DispId 45. MoreValues is ref, so the caller reads back the boolean the implementation
		/// leaves.
		/// </summary>
		[System.Runtime.InteropServices.DispId(45)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnSeriesBeforeAdd([System.Runtime.InteropServices.In] int SeriesIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool MoreValues);
		
        /// <summary>
        /// DispId 46 is the highest in the interface; the member takes no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispId(46)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnNearestToolChange();
	}
}
