/*
 * Gives COM access to an indexed collection of IDrawLine objects, read through Items or the
 * default member, with Count reporting its size and Delete and Clear changing it.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("62DD8657-F041-11D4-93B1-006008A7EED4"), TypeLibType((short) 4160)]
    public interface IDrawLineList
    {
        /// <summary>
        /// IndexerName makes the C# indexer appear as a property named Items to COM and to other
        /// .NET languages, reached through DispId 2.
        /// </summary>
        [IndexerName("Items"), DispId(2)]
        IDrawLine this[[In] int Index] { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// DispId 0 is the IDispatch default member, declared here as a plain SpecialName method;
        /// it takes the same int index but returns an object marshaled as a VARIANT instead of an
        /// IDrawLine.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ControlDefault([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void Clear();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void Delete([In] int Index);

        [DispId(7)]
        int Count { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] get; }
    }
}
