/*
 * Exposes one read-write double, Weight, from a COM object; with no base interface its dual vtable
 * holds the IDispatch methods, then the get and set accessors in declaration order.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace TeeChart { 

	[TypeLibType(((short)4160))]
	[Guid("B6C104E9-FB89-11D4-93C9-006008A7EED4")]
	[ComImport]
	public interface IExpAvgFunction
	{
		[DispId(1)]
		double Weight
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.R8)]	[DispId(1)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.R8)]	[DispId(1)]
			set;
		}
	}
}
