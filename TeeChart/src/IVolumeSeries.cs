namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// IVolumeSeries Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104E0-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IVolumeSeries {
        
        // DISPID: 30 
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        TeeChart.IValueList VolumeValues { [System.Runtime.InteropServices.DispIdAttribute(30)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 4 
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        TeeChart.IPen LinePen { [System.Runtime.InteropServices.DispIdAttribute(4)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }

        // DISPID: 1 
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        bool UseYOrigin { [System.Runtime.InteropServices.DispIdAttribute(1)] get; [System.Runtime.InteropServices.DispIdAttribute(1)] [param: System.Runtime.InteropServices.InAttribute()] set; }

        // DISPID: 2 
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        double YOrigin { [System.Runtime.InteropServices.DispIdAttribute(2)] get; [System.Runtime.InteropServices.DispIdAttribute(2)] [param: System.Runtime.InteropServices.InAttribute()] set; }
    }
}
