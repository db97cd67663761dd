/*
 * Gives .NET code a typed view of an error-bar chart series that lives in a COM object; no managed
 * code runs behind it, since the runtime forwards each call to the native object. The first block
 * repeats members inherited from IBarSeries with new, because a ComImport interface only gets
 * vtable slots for members it declares itself. The members after that add the error pen, the error
 * values, the error width and its units, and AddErrorBar. Code reaches this view by casting a COM
 * object, which runs QueryInterface with the Guid below.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace TeeChart
{
	/// <summary>
	/// Flag value 4160 is 0x1040, which in TypeLibTypeFlags combines FDual and FDispatchable, so
	/// the object can be called through the vtable or late-bound through IDispatch using the DispId
	/// values.
	/// </summary>
	[TypeLibType(((short)4160))]
	[Guid("B6C104DF-FB89-11D4-93C9-006008A7EED4")]
	[ComImport]
	public interface IErrorBarSeries : IBarSeries
	{
		/// <summary>
		/// Vtable slots follow declaration order, not DispId order, so these redeclared members
		/// must keep the base interface's sequence; moving or dropping one shifts every later slot
		/// and calls land on the wrong native method.
		/// </summary>
		[DispId(20)]
		new EMultiBar MultiBar
		{
			// InternalCall with Runtime code type means there is no managed body; the runtime
			// routes the accessor to the COM object, and each accessor repeats the property's
			// DispId for late-bound calls.
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]	[DispId(20)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In]	[DispId(20)]
			set;
		}
		[DispId(21)]
		new bool AutoMarkPosition
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]	[DispId(21)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In]	[DispId(21)]
			set;
		}
		/// <summary>
		/// Get-only, so callers change the settings of the returned brush object rather than assign
		/// a new one; MarshalAs Interface hands it back as a COM interface pointer that the runtime
		/// wraps.
		/// </summary>
		[DispId(22)]
		new IBrush BarBrush
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]	[DispId(22)]
			get;
		}
		[DispId(23)]
		new IPen BarPen
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]	[DispId(23)]
			get;
		}
		[DispId(24)]
		new EBarStyle BarStyle
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]	[DispId(24)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In]	[DispId(24)]
			set;
		}
		/// <summary>
		/// I4 marshaling fixes the value as a 32-bit signed integer on both sides of the call.
		/// </summary>
		[DispId(25)]
		new int BarWidthPercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(25)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(25)]
			set;
		}
		[DispId(26)]
		new bool Dark3D
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]	[DispId(26)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In]	[DispId(26)]
			set;
		}
		[DispId(27)]
		new int OffsetPercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(27)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(27)]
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
		/// <summary>
		/// R8 marshals the origin as a 64-bit double.
		/// </summary>
		[DispId(30)]
		new double Origin
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.R8)]	[DispId(30)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.R8)]	[DispId(30)]
			set;
		}
		/// <summary>
		/// By default the runtime turns a failing HRESULT from this call into an exception, and it
		/// maps the native retval parameter to this int return.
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
		/// <summary>
		/// The file name crosses to the COM side as a BSTR; the work happens entirely in the native
		/// object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(33)]
		new void BarImageLoad([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(34)]
		new void BarImageClear();

		/// <summary>
		/// The DispIds here run out of ascending order (45, 2, 111, 40) because vtable placement
		/// comes from declaration order and the DispId only identifies the member for IDispatch.
		/// </summary>
		[DispId(45)]
        new IGradient Gradient
        {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]	[DispId(45)]
			get;
        }
		[DispId(2)]
		new int StackGroup
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(2)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(2)]
			set;
		}
		[DispId(111)]
		new int ConePercent
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(111)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(111)]
			set;
		}

		[DispId(40)]
		new int BarWidth
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(40)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(40)]
			set;
		}

		/// <summary>
		/// First member without new: from here on the members belong to this interface, so their
		/// slots follow the inherited ones and their DispIds (50 to 54) must stay distinct from the
		/// inherited IDs.
		/// </summary>
		[DispId(50)]
        IPen ErrorPen
        {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]	[DispId(50)]
			get;
        }
		/// <summary>
		/// A read-only interface pointer; changes go through the returned IValueList object.
		/// </summary>
		[DispId(51)]
		IValueList ErrorValues
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]	[DispId(51)]
			get;
		}
		[DispId(52)]
		int ErrorWidth
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(52)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(52)]
			set;
		}
		[DispId(53)]
		EErrorWidthUnits ErrorWidthUnits
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]	[DispId(53)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In]	[DispId(53)]
			set;
		}
		/// <summary>
		/// Takes X, Y, the error amount, an X label marshaled as BSTR, and a color typed as
		/// OLE_COLOR, which is why it is a uint; the return is marshaled as a 32-bit int.
		/// </summary>
		[return: MarshalAs(UnmanagedType.I4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(54)]
		int AddErrorBar([In] double AX, [In] double AY, [In] double AError, [In, MarshalAs(UnmanagedType.BStr)] string AXLabel, [In, ComAliasName("stdole.OLE_COLOR")] uint Value);
	}
}
