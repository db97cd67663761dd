namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// IWall Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104A6-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IWall {
        
        // DISPID: 1 
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IBrush Brush { [System.Runtime.InteropServices.DispIdAttribute(1)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 2 
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        uint Color { [System.Runtime.InteropServices.DispIdAttribute(2)] [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] get; [System.Runtime.InteropServices.DispIdAttribute(2)] [param: System.Runtime.InteropServices.InAttribute()] [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        // DISPID: 3 
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        TeeChart.IPen Pen { [System.Runtime.InteropServices.DispIdAttribute(3)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 4 
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int Size { [System.Runtime.InteropServices.DispIdAttribute(4)] get; [System.Runtime.InteropServices.DispIdAttribute(4)] [param: System.Runtime.InteropServices.InAttribute()] set; }

        // DISPID: 5 
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        bool Transparent { [System.Runtime.InteropServices.DispIdAttribute(5)] get; [System.Runtime.InteropServices.DispIdAttribute(5)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 73 
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        bool Dark3D { [System.Runtime.InteropServices.DispIdAttribute(73)] get; [System.Runtime.InteropServices.DispIdAttribute(73)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 6 
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        TeeChart.IGradient Gradient { [System.Runtime.InteropServices.DispIdAttribute(6)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }

        // DISPID: 7 
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        bool Visible { [System.Runtime.InteropServices.DispIdAttribute(7)] get; [System.Runtime.InteropServices.DispIdAttribute(7)] [param: System.Runtime.InteropServices.InAttribute()] set; }

        // DISPID: 8 
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        int Transparency { [System.Runtime.InteropServices.DispIdAttribute(8)] get; [System.Runtime.InteropServices.DispIdAttribute(8)] [param: System.Runtime.InteropServices.InAttribute()] set; }
    }
}
