/*
 * Extends ICustomToolSeries over COM with one read-write Series property, passed across the
 * boundary as a VARIANT rather than a typed interface.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("9CE4E780-4431-4504-948A-797D83C1E310"), TypeLibType((short) 4160)]
    public interface IDragMarksTool : ICustomToolSeries
    {
        /// <summary>
        /// UnmanagedType.Struct on an object return or parameter marshals it as a VARIANT, not as a
        /// structure.
        /// </summary>
        [DispId(14)]
        object Series { [MethodImpl(MethodImplOptions.InternalCall), DispId(14)] [return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(14)] [param: In, MarshalAs(UnmanagedType.Struct)] set; }
    }
}
