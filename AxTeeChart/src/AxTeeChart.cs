/*
 * Hosts an ActiveX chart grid inside a Windows Forms control and forwards its properties, methods
 * and click event to managed callers. AxChartGrid keeps the COM interface obtained in
 * AttachInterfaces, and each wrapper member checks that reference, throwing
 * InvalidActiveXStateException when it is null and otherwise delegating straight to the control.
 * CreateSink then registers an AxChartGridEventMulticaster with the control's connection point.
 * When the control fires its click, the multicaster calls back into AxChartGrid, which invokes
 * whatever handlers are subscribed to OnClick.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace AxTeeChart
{
	/* ************* Callbacks and ConnectionPoints classes to handle events *********** */

public delegate void ITChartEvents_OnAllowScrollEventHandler(System.Object sender, ITChartEvents_OnAllowScrollEvent e);
/// <summary>
/// Like the delegate above, each of these takes the sender plus an argument object named after the
/// event. None of them is wired to the grid wrapper below, whose only event uses the plain
/// EventHandler.
/// </summary>
public delegate void ITChartEvents_OnClickAxisEventHandler(System.Object sender, ITChartEvents_OnClickAxisEvent e);
public delegate void ITChartEvents_OnClickBackgroundEventHandler(System.Object sender, ITChartEvents_OnClickBackgroundEvent e);
public delegate void ITChartEvents_OnClickSeriesEventHandler(System.Object sender, ITChartEvents_OnClickSeriesEvent e);
public delegate void ITChartEvents_OnClickLegendEventHandler(System.Object sender, ITChartEvents_OnClickLegendEvent e);
public delegate void ITChartEvents_OnMarkTipToolGetTextEventHandler(System.Object sender, ITChartEvents_OnMarkTipToolGetTextEvent e);
public delegate void ITChartEvents_OnDatabaseRecordEventHandler(System.Object sender, ITChartEvents_OnDatabaseRecordEvent e);
public delegate void ITChartEvents_OnGetAxisLabelEventHandler(System.Object sender, ITChartEvents_OnGetAxisLabelEvent e);
public delegate void ITChartEvents_OnGetNextAxisLabelEventHandler(System.Object sender, ITChartEvents_OnGetNextAxisLabelEvent e);
public delegate void ITChartEvents_OnGetLegendTextEventHandler(System.Object sender, ITChartEvents_OnGetLegendTextEvent e);
public delegate void ITChartEvents_OnGetLegendPosEventHandler(System.Object sender, ITChartEvents_OnGetLegendPosEvent e);
public delegate void ITChartEvents_OnGetLegendRectEventHandler(System.Object sender, ITChartEvents_OnGetLegendRectEvent e);
public delegate void ITChartEvents_OnCursorToolChangeEventHandler(System.Object sender, ITChartEvents_OnCursorToolChangeEvent e);
public delegate void ITChartEvents_OnDragDropEventHandler(System.Object sender, ITChartEvents_OnDragDropEvent e);
public delegate void ITChartEvents_OnDragOverEventHandler(System.Object sender, ITChartEvents_OnDragOverEvent e);
public delegate void ITChartEvents_OnEndDragEventHandler(System.Object sender, ITChartEvents_OnEndDragEvent e);
public delegate void ITChartEvents_OnMouseDownEventHandler(System.Object sender, ITChartEvents_OnMouseDownEvent e);
public delegate void ITChartEvents_OnMouseMoveEventHandler(System.Object sender, ITChartEvents_OnMouseMoveEvent e);
public delegate void ITChartEvents_OnMouseUpEventHandler(System.Object sender, ITChartEvents_OnMouseUpEvent e);
public delegate void ITChartEvents_OnGetSeriesMarkEventHandler(System.Object sender, ITChartEvents_OnGetSeriesMarkEvent e);
public delegate void ITChartEvents_OnGetSeriesPointerStyleEventHandler(System.Object sender, ITChartEvents_OnGetSeriesPointerStyleEvent e);
public delegate void ITChartEvents_OnGetSeriesContourLevelEventHandler(System.Object sender, ITChartEvents_OnGetSeriesContourLevelEvent e);
public delegate void ITChartEvents_OnSeriesBeforeDrawValuesEventHandler(System.Object sender, ITChartEvents_OnSeriesBeforeDrawValuesEvent e);
public delegate void ITChartEvents_OnSeriesAfterDrawValuesEventHandler(System.Object sender, ITChartEvents_OnSeriesAfterDrawValuesEvent e);
public delegate void ITChartEvents_OnCalendarSeriesChangeEventHandler(System.Object sender, ITChartEvents_OnCalendarSeriesChangeEvent e);
public delegate void ITChartEvents_OnSeriesBeforeAddEventHandler(System.Object sender, ITChartEvents_OnSeriesBeforeAddEvent e);
public delegate void ITeePreviewPanelEvents_OnChangeMarginsEventHandler(System.Object sender, ITeePreviewPanelEvents_OnChangeMarginsEvent e);
public delegate void ITeeListBoxEvents_OnDblClickSeriesEventHandler(System.Object sender, ITeeListBoxEvents_OnDblClickSeriesEvent e);

	/// <summary>
	/// DefaultEvent makes the designer open OnClick when the control is double-clicked. The class
	/// id here matches the string passed to the base constructor, which AxHost uses to create the
	/// COM object.
	/// </summary>
	[DefaultEvent("OnClick")]
	[DesignTimeVisible(true)]
	[ClsidAttribute("{f069c83a-876f-4c9d-b540-d761428606db}")]
	public class AxChartGrid : AxHost
	{
		/// <summary>
		/// Null until AttachInterfaces casts the hosted object successfully. Every property and
		/// method reads it and refuses to run while it is null.
		/// </summary>
		private TeeChart.IChartGrid ocx;

		/// <summary>
		/// The sink object handed to COM. Holding it in a field keeps it reachable for as long as
		/// the connection is open.
		/// </summary>
		private AxChartGridEventMulticaster eventMulticaster;

		/// <summary>
		/// Returned by the connection-point registration and needed later by DetachSink to
		/// disconnect the sink.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;

		public AxChartGrid()
			: base("f069c83a-876f-4c9d-b540-d761428606db")
		{
			// Registers AboutBox as the host's about-box action, so that request goes through the
			// same null-checked path as any other method.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}

		/// <summary>
		/// Write-only: there is no getter, so the linked chart cannot be read back through this
		/// wrapper. DispId mirrors the COM dispatch id of the member.
		/// </summary>
		[DispId(44)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual TeeChart.TChart Chart
		{
			set
			{
				// The cast to object makes this a plain reference check. Every member repeats this
				// guard, and the exception names the member and the kind of access, which shows
				// which call ran before the COM interface was available.
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Chart", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Chart = value;
			}
		}

		[DispId(1)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ChartLink
		{
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ChartLink", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ChartLink = value;
			}
		}

		/// <summary>
		/// Read and write, unlike ColCount, GridHeight, GridWidth and GridLink below, which have
		/// only getters.
		/// </summary>
		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Col
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Col", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Col;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Col", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Col = value;
			}
		}

		[DispId(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ColCount
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ColCount;
			}
		}

		[DispId(5)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool EditorMode
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("EditorMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.EditorMode;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("EditorMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.EditorMode = value;
			}
		}

		[DispId(6)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int GridHeight
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("GridHeight", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.GridHeight;
			}
		}

		[DispId(7)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int GridWidth
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("GridWidth", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.GridWidth;
			}
		}

		[DispId(8)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int LeftCol
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LeftCol", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LeftCol;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LeftCol", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LeftCol = value;
			}
		}

		[DispId(9)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int GridLink
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("GridLink", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.GridLink;
			}
		}

		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ShowLabels
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowLabels", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ShowLabels;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowLabels", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ShowLabels = value;
			}
		}

		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ShowColors
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowColors", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ShowColors;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowColors", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ShowColors = value;
			}
		}

		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ShowFields
		{
			get
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowFields", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ShowFields;
			}
			set
			{
				if ((object)ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowFields", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ShowFields = value;
			}
		}

		/// <summary>
		/// Add and remove are synchronized on the instance, so concurrent subscriptions cannot lose
		/// a handler. Delegate.Combine appends the handler, so several handlers can be subscribed.
		/// Removing a handler that was never added leaves the list unchanged, and removing the last
		/// one sets the field back to null.
		/// </summary>
		public event EventHandler OnClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onClickHandler = (EventHandler)Delegate.Combine(this.onClickHandler, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onClickHandler = (EventHandler)Delegate.Remove(this.onClickHandler, value);
			}
		}

		/// <summary>
		/// Returns the control's row collection interface as is; nothing is wrapped or cached on
		/// the managed side.
		/// </summary>
		public virtual TeeChart.IChartGridRows Rows()
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Rows", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Rows();
		}

		public virtual TeeChart.IChartGridCols Cols()
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Cols", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Cols();
		}

		public virtual void RecalcDimensions()
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RecalcDimensions", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.RecalcDimensions();
		}

		/// <summary>
		/// Column widths form an indexed property, exposed here as a setter and getter method pair
		/// that takes the column index. Index bounds are checked, if at all, by the control and not
		/// here.
		/// </summary>
		public virtual void set_Colwidths(int index, int value)
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_Colwidths", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_Colwidths(index, value);
		}

		public virtual int get_Colwidths(int index)
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Colwidths", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_Colwidths(index);
		}

		public virtual void AboutBox()
		{
			if ((object)ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}

		/// <summary>
		/// Relies on ocx having been set by AttachInterfaces. If ocx is null, or the control does
		/// not expose the event interface, the cookie constructor throws. The empty catch swallows
		/// that, so the control still works but OnClick never fires.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxChartGridEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(TeeChart.IChartGridEvents));
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// If CreateSink failed, cookie is null and the resulting exception is swallowed, so
		/// detaching never fails visibly.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// GetOcx returns the hosted COM object. If it does not implement IChartGrid, the cast
		/// throws, the exception is discarded and ocx stays null. Every wrapper member then throws
		/// InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (TeeChart.IChartGrid)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Backing field for the OnClick event, combined and split by its synchronized accessors.
		/// </summary>
		private EventHandler onClickHandler;

		/// <summary>
		/// Internal so that the event sink in this assembly can raise the managed event. When
		/// nobody has subscribed, the field is null and the call does nothing.
		/// </summary>
		internal void RaiseOnOnClick(object sender, EventArgs e)
		{
			if (onClickHandler != null)
			{
				onClickHandler(sender, e);
			}
		}
	}

	/// <summary>
	/// Implements the control's COM event interface. The control calls these methods through the
	/// connection point, and each call is turned into a managed event on the owning AxChartGrid.
	/// </summary>
	public class AxChartGridEventMulticaster : TeeChart.IChartGridEvents
	{

		/// <summary>
		/// The control whose managed events this sink raises; it is set once in the constructor.
		/// </summary>
		private AxChartGrid parent;

		public AxChartGridEventMulticaster(AxChartGrid parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// The COM click carries no data, so a fresh empty EventArgs is built. The grid wrapper
		/// itself is passed as sender rather than this sink, so subscribers see the control they
		/// attached to.
		/// </summary>
		public virtual void OnClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnClick(parent, e);
		}
	}
}
