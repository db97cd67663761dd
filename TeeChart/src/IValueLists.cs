namespace TeeChart {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// IValueLists Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("A841A3E5-3ED7-11D5-943D-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IValueLists {
        
        // DISPID: 1 
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int Count { [System.Runtime.InteropServices.DispIdAttribute(1)] get; }
        
        // DISPID: 2 
        [System.Runtime.CompilerServices.IndexerName("Items")]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        TeeChart.IValueList this[[System.Runtime.InteropServices.InAttribute()] int Index] { [System.Runtime.InteropServices.DispIdAttribute(2)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
    }
}
