/*
 * Exposes an int that the COM object reads and writes per integer index; IndexerName makes the
 * indexer appear to COM and reflection as Value instead of the default Item.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace TeeChart { 

	[TypeLibType(((short)4160))]
	[Guid("B6C10501-FB89-11D4-93C9-006008A7EED4")]
	[ComImport]
	public interface IExplodedSlices
	{
		[DispId(1)]
		[IndexerName("Value")]
		int this[[In] int Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.I4)]	[DispId(1)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][param: In, MarshalAs(UnmanagedType.I4)]	[DispId(1)]
			set;
		}
	}
}
