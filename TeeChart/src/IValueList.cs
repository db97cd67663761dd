namespace TeeChart {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// IValueList Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104AF-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IValueList {
        
        // DISPID: 1 
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int Count { [System.Runtime.InteropServices.DispIdAttribute(1)] get; }
        
        // DISPID: 2 
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool DateTime { [System.Runtime.InteropServices.DispIdAttribute(2)] get; [System.Runtime.InteropServices.DispIdAttribute(2)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 3 
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        double First { [System.Runtime.InteropServices.DispIdAttribute(3)] get; }
        
        // DISPID: 4 
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        double Last { [System.Runtime.InteropServices.DispIdAttribute(4)] get; }
        
        // DISPID: 5 
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        double Maximum { [System.Runtime.InteropServices.DispIdAttribute(5)] get; }
        
        // DISPID: 6 
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        double Minimum { [System.Runtime.InteropServices.DispIdAttribute(6)] get; }
        
        // DISPID: 7 
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        TeeChart.EValueListOrder Order { [System.Runtime.InteropServices.DispIdAttribute(7)] get; [System.Runtime.InteropServices.DispIdAttribute(7)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 8 
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        double Total { [System.Runtime.InteropServices.DispIdAttribute(8)] get; }
        
        // DISPID: 9 
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        double TotalABS { [System.Runtime.InteropServices.DispIdAttribute(9)] get; }
        
        // DISPID: 10 
        [System.Runtime.CompilerServices.IndexerName("Value")]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        double this[[System.Runtime.InteropServices.InAttribute()] int Index] { [System.Runtime.InteropServices.DispIdAttribute(10)] get; [System.Runtime.InteropServices.DispIdAttribute(10)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 11 
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        string ValueSource { [System.Runtime.InteropServices.DispIdAttribute(11)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispIdAttribute(11)] [param: System.Runtime.InteropServices.InAttribute()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// Delete Method
        /// </summary>
        [DispId(12)]
        void Delete([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// FillSequence Method
        /// </summary>
        [DispId(13)]
        void FillSequence();
        
        /// <summary>
        /// Locate Method
        /// </summary>
        [DispId(14)]
        int Locate([System.Runtime.InteropServices.InAttribute()] double SomeValue);
        
        /// <summary>
        /// Sort Method
        /// </summary>
        [DispId(15)]
        void Sort();
        
        // DISPID: 16 
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        bool Modified { [System.Runtime.InteropServices.DispIdAttribute(16)] get; [System.Runtime.InteropServices.DispIdAttribute(16)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 17 
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        double TempValue { [System.Runtime.InteropServices.DispIdAttribute(17)] get; [System.Runtime.InteropServices.DispIdAttribute(17)] [param: System.Runtime.InteropServices.InAttribute()] set; }
        
        // DISPID: 18 
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        string Name { [System.Runtime.InteropServices.DispIdAttribute(18)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }
    }
}
