/*
 * Exposes a COM object holding three read-write boolean flags, a parameterless InternalRepaint
 * call and a read-only DecimalSeparator string.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("B6C10512-FB89-11D4-93C9-006008A7EED4"), ComImport, TypeLibType((short) 4160)]
    public interface IEnvironment
    {
        /// <summary>
        /// 0x2f is 47; dispatch IDs do not have to follow declaration order, but the declaration
        /// order still fixes the vtable slots.
        /// </summary>
        [DispId(0x2f)]
        bool NoPromptDBConnect { [DispId(0x2f), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2f)] [param: In] set; }

        [DispId(2)]
        bool IEPrintWithPage { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [param: In] set; }

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void InternalRepaint();

        [DispId(3)]
        bool MouseWheelScroll { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; [DispId(3), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// The value arrives as a BSTR that the marshaler converts into a managed string; with no
        /// setter, it cannot be changed through this interface.
        /// </summary>
        [DispId(4)]
        string DecimalSeparator { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
