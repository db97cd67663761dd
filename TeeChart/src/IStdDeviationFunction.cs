/*
 * Declares a COM interface with one boolean property, Complete. The runtime's COM interop layer
 * reads and writes it through DispId 1.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("B6C1050E-FB89-11D4-93C9-006008A7EED4")]
    [ComImport]
    public interface IStdDeviationFunction
    {
        [DispId(1)]
        bool Complete { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; [DispId(1), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
    }
}
