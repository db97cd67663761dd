/*
 * Declares the COM dual interface for a series that extends IErrorBarSeries with one more
 * property, ErrorStyle. The runtime builds vtable slots only from members declared in the
 * interface itself. So each member declared in IErrorBarSeries is repeated here with new, in the
 * same order and with the same DispIds, and ErrorStyle comes last so it takes the next slot. A COM
 * object is reached through this view by casting it, which queries for the Guid below.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace TeeChart { 

	/// <summary>
	/// Same dual and dispatchable flags as IErrorBarSeries.
	/// </summary>
	[TypeLibType(((short)4160))]
	[Guid("B6C10506-FB89-11D4-93C9-006008A7EED4")]
	[ComImport]
	public interface IErrorSeries : IErrorBarSeries
	{
		/// <summary>
		/// Keep this sequence identical to IErrorBarSeries; each redeclaration fills the slot at
		/// the same position, so inserting a member above ErrorStyle would move ErrorStyle and
		/// every slot after the insertion.
		/// </summary>
		[DispId(20)]
		new EMultiBar MultiBar
		{
			// The attributes are split across lines but mean the same as the single-line form in
			// IErrorBarSeries: a runtime-supplied accessor, with the DispId repeated for
			// IDispatch.
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(20)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(20)]
			set;
		}
		[DispId(21)]
		new bool AutoMarkPosition
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(21)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(21)]
			set;
		}
		[DispId(22)]
		new IBrush BarBrush
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(22)]
			get;
		}
		[DispId(23)]
		new IPen BarPen
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(23)]
			get;
		}
		[DispId(24)]
		new EBarStyle BarStyle
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(24)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(24)]
			set;
		}
		[DispId(25)]
		new int BarWidthPercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(25)]
			get;
			// The separate param: In and param: MarshalAs sections apply to the same value
			// parameter; together they equal [param: In, MarshalAs(UnmanagedType.I4)].
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(25)]
			set;
		}
		[DispId(26)]
		new bool Dark3D
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(26)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(26)]
			set;
		}
		[DispId(27)]
		new int OffsetPercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(27)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(27)]
			set;
		}
		[DispId(28)]
		new bool SideMargins
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]	[DispId(28)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][param: In]	[DispId(28)]
			set;
		}
		[DispId(29)]
		new bool UseOrigin
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]	[DispId(29)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][param: In]	[DispId(29)]
			set;
		}
		[DispId(30)]
		new double Origin
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.R8)]	[DispId(30)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.R8)]	[DispId(30)]
			set;
		}
		/// <summary>
		/// The result comes back as an int after the runtime checks the HRESULT, so a failure code
		/// surfaces as an exception rather than as a special return value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(31)]
		new int GetOriginPos([In] int SomeValueIndex);
		[DispId(32)]
		new bool AutoBarSize
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]	[DispId(32)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][param: In]	[DispId(32)]
			set;
		}
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(33)]
		new void BarImageLoad([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(34)]
		new void BarImageClear();

		/// <summary>
		/// A get-only interface pointer; gradient settings change through the returned object, not
		/// by assignment.
		/// </summary>
		[DispId(45)]
        new IGradient Gradient
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(45)]
			get;
        }
		[DispId(2)]
		new int StackGroup
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(2)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(2)]
			set;
		}
		[DispId(111)]
		new int ConePercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(111)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(111)]
			set;
		}
		/// <summary>
		/// BarWidth has DispId 40 but sits after DispId 111 because slot order follows
		/// IErrorBarSeries, not the numbering.
		/// </summary>
		[DispId(40)]
		new int BarWidth
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(40)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(40)]
			set;
		}
		/// <summary>
		/// The members from here redeclare the ones IErrorBarSeries introduced itself (DispIds 50
		/// to 54), so they also need new to keep their slots.
		/// </summary>
		[DispId(50)]
        new IPen ErrorPen
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(50)]
			get;
        }
		[DispId(51)]
		new IValueList ErrorValues
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[DispId(51)]
			get;
		}
		[DispId(52)]
		new int ErrorWidth
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.I4)]
			[DispId(52)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.I4)]
			[DispId(52)]
			set;
		}
		[DispId(53)]
		new EErrorWidthUnits ErrorWidthUnits
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(53)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(53)]
			set;
		}
		/// <summary>
		/// Parameter types and marshaling must match IErrorBarSeries.AddErrorBar exactly; with a
		/// changed type, the call would pass a different argument layout to the same native slot.
		/// </summary>
		[return: MarshalAs(UnmanagedType.I4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(54)]
		new int AddErrorBar([In] double AX, [In] double AY, [In] double AError, [In, MarshalAs(UnmanagedType.BStr)] string AXLabel, [In, ComAliasName("stdole.OLE_COLOR")] uint Value);

		/// <summary>
		/// This is the only member the interface adds. It is declared last so its slot follows all
		/// inherited ones, and its DispId 1 does not clash with the inherited IDs, which start at
		/// 2.
		/// </summary>
		[DispId(1)]
		EErrorSeriesStyle ErrorStyle
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[DispId(1)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
			[param: In]
			[DispId(1)]
			set;
		}
	}
}
