namespace TeeChart {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ITriSurfaceSeries Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("5B9827E5-3BE4-4DA3-9A6F-611BF900E4E1")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface ITriSurfaceSeries : TeeChart.ICustom3DPaletteSeries {
        
        /// <summary>
        /// AddXYZ Method
        /// </summary>
        [DispId(14)]
        int AddXYZ(
                [System.Runtime.InteropServices.InAttribute()] double AX, 
                [System.Runtime.InteropServices.InAttribute()] double AY, 
                [System.Runtime.InteropServices.InAttribute()] double AZ, 
                [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AXLabel, 
                [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
                uint Value);
        
        /// <summary>
        /// MaxZValue Method
        /// </summary>
        [DispId(1)]
        double MaxZValue();
        
        /// <summary>
        /// MinZValue Method
        /// </summary>
        [DispId(2)]
        double MinZValue();
        
        // DISPID: 9 
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        int TimesZOrder { [System.Runtime.InteropServices.DispIdAttribute(9)] get; [System.Runtime.InteropServices.DispIdAttribute(9)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 13 
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        TeeChart.IValueList ZValues { [System.Runtime.InteropServices.DispIdAttribute(13)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 5 
        [System.Runtime.CompilerServices.IndexerName("ZValue")]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        double this[[System.Runtime.InteropServices.InAttribute()] int Index] { [System.Runtime.InteropServices.DispIdAttribute(5)] get; [System.Runtime.InteropServices.DispIdAttribute(5)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 131 
        [System.Runtime.InteropServices.DispIdAttribute(131)]
        TeeChart.IBrush Brush { [System.Runtime.InteropServices.DispIdAttribute(131)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 134 
        [System.Runtime.InteropServices.DispIdAttribute(134)]
        TeeChart.IPen Pen { [System.Runtime.InteropServices.DispIdAttribute(134)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 135 
        [System.Runtime.InteropServices.DispIdAttribute(135)]
        void AddArrayXYZ([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object XArray, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object YArray, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ZArray);
        
        // DISPID: 17 
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        int AddPalette([System.Runtime.InteropServices.InAttribute()] double Value, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint Color);
        
        // DISPID: 10 
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        uint StartColor { [System.Runtime.InteropServices.DispIdAttribute(10)] [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] get; [System.Runtime.InteropServices.DispIdAttribute(10)] [param: System.Runtime.InteropServices.InAttribute()] [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        // DISPID: 4 
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        uint EndColor { [System.Runtime.InteropServices.DispIdAttribute(4)] [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] get; [System.Runtime.InteropServices.DispIdAttribute(4)] [param: System.Runtime.InteropServices.InAttribute()] [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        // DISPID: 8 
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        int PaletteSteps { [System.Runtime.InteropServices.DispIdAttribute(8)] get; [System.Runtime.InteropServices.DispIdAttribute(8)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 12 
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        bool UsePalette { [System.Runtime.InteropServices.DispIdAttribute(12)] get; [System.Runtime.InteropServices.DispIdAttribute(12)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 11 
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        bool UseColorRange { [System.Runtime.InteropServices.DispIdAttribute(11)] get; [System.Runtime.InteropServices.DispIdAttribute(11)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        /// <summary>
        /// ClearPalette Method
        /// </summary>
        [DispId(18)]
        void ClearPalette();
        
        /// <summary>
        /// CreateDefaultPalette Method
        /// </summary>
        [DispId(19)]
        void CreateDefaultPalette([System.Runtime.InteropServices.InAttribute()] int NumSteps);
        
        // DISPID: 16 
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([System.Runtime.InteropServices.InAttribute()] double Y);
        
        // DISPID: 33 
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        uint MidColor { [System.Runtime.InteropServices.DispIdAttribute(33)] [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] get; [System.Runtime.InteropServices.DispIdAttribute(33)] [param: System.Runtime.InteropServices.InAttribute()] [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        /// <summary>
        /// CreateRangePalette Method
        /// </summary>
        [DispId(34)]
        void CreateRangePalette();
        
        // DISPID: 35 
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        TeeChart.EPaletteStyle PaletteStyle { [System.Runtime.InteropServices.DispIdAttribute(35)] get; [System.Runtime.InteropServices.DispIdAttribute(35)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 3 
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        TeeChart.IPen Border { [System.Runtime.InteropServices.DispIdAttribute(3)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        // DISPID: 6 
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        bool HideTriangles { [System.Runtime.InteropServices.DispIdAttribute(6)] get; [System.Runtime.InteropServices.DispIdAttribute(6)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 7 
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        bool CacheTriangles { [System.Runtime.InteropServices.DispIdAttribute(7)] get; [System.Runtime.InteropServices.DispIdAttribute(7)] [param: System.Runtime.InteropServices.InAttribute()] set; }
    }
}
