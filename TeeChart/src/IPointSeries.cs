/*
 * Imports by Guid a small COM interface exposing a series' Pointer object and its Dark3D flag;
 * members hold vtable slots in declaration order, so their sequence must stay as declared.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C104C0-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IPointSeries {
        
        #region Properties and indexers
        [DispId(1)]
        IPointer Pointer { [return: MarshalAs(UnmanagedType.Interface)] [DispId(1)] get; }
        
        [DispId(2)]
        bool Dark3D { [DispId(2)] get; [DispId(2)] [param: In] set; }
        #endregion
    }
}
