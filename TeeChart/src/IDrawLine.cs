/*
 * Describes one drawn line as a COM object: its two positions and its pen come back as interface
 * references, and three methods either draw its handles or report them as TeeRect values.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("62DD8659-F041-11D4-93B1-006008A7EED4"), TypeLibType((short) 4160), ComImport]
    public interface IDrawLine
    {
        /// <summary>
        /// EndPos is declared before StartPos, matching its lower dispatch ID; for a ComImport
        /// interface this order fixes the vtable slots, so it must be kept.
        /// </summary>
        [DispId(1)]
        ITeePoint2D EndPos { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(2)]
        ITeePoint2D StartPos { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(3)]
        IPen Pen { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void DrawHandles();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        TeeRect EndHandle();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        TeeRect StartHandle();
    }
}
