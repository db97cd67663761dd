/*
 * Describes the COM interface for a point marker, imported by Guid so that calls reach the
 * existing COM object through a runtime-callable wrapper. Each settable property uses one DispId
 * for both its getter and setter. Brush and Pen are get-only and return COM interface pointers
 * wrapped as IBrush and IPen.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C104BD-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IPointer {
        
        [DispId(1)]
        IBrush Brush { [return: MarshalAs(UnmanagedType.Interface)] [DispId(1)] get; }
        
        [DispId(2)]
        bool Draw3D { [DispId(2)] get; [DispId(2)] [param: In] set; }
        
        [DispId(3)]
        int HorizontalSize { [DispId(3)] get; [DispId(3)] [param: In] set; }
        
        [DispId(4)]
        int VerticalSize { [DispId(4)] get; [DispId(4)] [param: In] set; }
        
        [DispId(5)]
        bool InflateMargins { [DispId(5)] get; [DispId(5)] [param: In] set; }
        
        [DispId(6)]
        IPen Pen { [return: MarshalAs(UnmanagedType.Interface)] [DispId(6)] get; }
        
        [DispId(7)]
        EPointerStyle Style { [DispId(7)] get; [DispId(7)] [param: In] set; }
        
        [DispId(8)]
        bool Visible { [DispId(8)] get; [DispId(8)] [param: In] set; }
        
        [DispId(73)]
        bool Dark3D { [DispId(73)] get; [DispId(73)] [param: In] set; }
        
        /// <summary>
        /// Every argument is input-only. The color is an OLE_COLOR in a uint, and the style comes
        /// in as its own AStyle parameter, separate from the Style property.
        /// </summary>
        [DispId(9)]
        void DrawPointer([In] int DC, [In] bool Is3D, [In] int px, [In] int py, [In] int tmpHoriz, [In] int tmpVert, [In, ComAliasName("stdole.OLE_COLOR")] uint AColor, [In] EPointerStyle AStyle);
    }
}
