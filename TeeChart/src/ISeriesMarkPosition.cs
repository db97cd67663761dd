/*
 * Declares the COM view of one mark's placement. It has three point objects that can only be read,
 * plus a Custom flag, Width and Height that can also be set. The runtime's COM interop layer
 * implements every accessor and forwards each one to the underlying object.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Early-bound calls use vtable slots, and those slots follow the declaration order of the
    /// members. Reordering members would therefore send calls to the wrong slots; the DispIds serve
    /// only late-bound callers.
    /// </summary>
    [Guid("B6C1050A-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface ISeriesMarkPosition
    {
        /// <summary>
        /// The point getters marshal an interface pointer, so each returns a runtime wrapper around
        /// a COM point object.
        /// </summary>
        [DispId(1)]
        ITeePoint2D ArrowFrom { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        ITeePoint2D ArrowTo { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(3)]
        bool Custom { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] [param: In] set; }

        [DispId(4)]
        int Height { [DispId(4), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(4), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        [DispId(5)]
        ITeePoint2D LeftTop { [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(6)]
        int Width { [DispId(6), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] [param: In] set; }
    }
}
