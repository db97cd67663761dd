/*
 * Declares the COM interface for a polar series, imported by Guid so .NET code reaches the
 * existing COM object through a runtime-callable wrapper. Points are added through AddPolar, while
 * AngleValues and RadiusValues return value lists as IValueList interfaces. The remaining members
 * cover the circle's size, colors, pens, labels and background image. Members occupy vtable slots
 * in declaration order, independent of their DispId numbers, so the sequence must not change.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C1050B-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IPolarSeries : ICustomPolarSeries {
        
        [DispId(1)]
        int XRadius { [DispId(1)] get; [DispId(1)] [param: In] set; }
        
        [DispId(2)]
        int YRadius { [DispId(2)] get; [DispId(2)] [param: In] set; }
        
        /// <summary>
        /// XCenter, YCenter, CircleWidth and CircleHeight declare only a getter, so managed code
        /// can read them but cannot assign them.
        /// </summary>
        [DispId(4)]
        int XCenter { [DispId(4)] get; }
        
        [DispId(5)]
        int YCenter { [DispId(5)] get; }
        
        [DispId(6)]
        int CircleWidth { [DispId(6)] get; }
        
        [DispId(7)]
        int CircleHeight { [DispId(7)] get; }
        
        /// <summary>
        /// The OLE_COLOR alias is applied to the property, the getter's return value and the
        /// setter's parameter, so tools reading the metadata treat the uint as a color in both
        /// directions.
        /// </summary>
        [ComAliasName("stdole.OLE_COLOR")]
        [DispId(8)]
        uint CircleBackColor { [DispId(8)] [return: ComAliasName("stdole.OLE_COLOR")] get; [DispId(8)] [param: In] [param: ComAliasName("stdole.OLE_COLOR")] set; }
        
        [DispId(9)]
        bool Circled { [DispId(9)] get; [DispId(9)] [param: In] set; }
        
        [DispId(10)]
        int RotationAngle { [DispId(10)] get; [DispId(10)] [param: In] set; }
        
        /// <summary>
        /// Takes an angle and separate X and Y radii as doubles and returns a TeePoint2D struct by
        /// value.
        /// </summary>
        [DispId(11)]
        TeePoint2D AngleToPoint([In] double Angle, [In] double AXRadius, [In] double AYRadius);
        
        /// <summary>
        /// Takes integer X and Y coordinates and returns a double.
        /// </summary>
        [DispId(12)]
        double PointToAngle([In] int XCoord, [In] int YCoord);
        
        [DispId(30)]
        double AngleIncrement { [DispId(30)] get; [DispId(30)] [param: In] set; }
        
        [DispId(31)]
        bool CloseCircle { [DispId(31)] get; [DispId(31)] [param: In] set; }
        
        [DispId(32)]
        IPen Pen { [return: MarshalAs(UnmanagedType.Interface)] [DispId(32)] get; }
        
        [DispId(33)]
        IPointer Pointer { [return: MarshalAs(UnmanagedType.Interface)] [DispId(33)] get; }
        
        [DispId(34)]
        double RadiusIncrement { [DispId(34)] get; [DispId(34)] [param: In] set; }
        
        [DispId(35)]
        IValueList AngleValues { [return: MarshalAs(UnmanagedType.Interface)] [DispId(35)] get; }
        
        [DispId(36)]
        IValueList RadiusValues { [return: MarshalAs(UnmanagedType.Interface)] [DispId(36)] get; }
        
        [DispId(38)]
        void DrawRing([In] double Value, [In] int Z);
        
        [DispId(39)]
        IPen CirclePen { [return: MarshalAs(UnmanagedType.Interface)] [DispId(39)] get; }
        
        [DispId(40)]
        ICircleLabels CircleLabels { [return: MarshalAs(UnmanagedType.Interface)] [DispId(40)] get; }
        
        [DispId(3)]
        IBrush Brush { [return: MarshalAs(UnmanagedType.Interface)] [DispId(3)] get; }
        
        /// <summary>
        /// The file name is marshaled as a BSTR. ClearBackImage, below, takes no arguments.
        /// </summary>
        [DispId(13)]
        void LoadBackImage([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(14)]
        void ClearBackImage();
        
        [DispId(155)]
        bool ClockWiseLabels { [DispId(155)] get; [DispId(155)] [param: In] set; }
        
        [DispId(156)]
        bool CircleLabelsInside { [DispId(156)] get; [DispId(156)] [param: In] set; }
        
        [DispId(115)]
        int Transparency { [DispId(115)] get; [DispId(115)] [param: In] set; }
        
        /// <summary>
        /// The label is marshaled as a BSTR, and the final parameter, named Valu, carries an
        /// OLE_COLOR in a uint.
        /// </summary>
        [DispId(37)]
        int AddPolar([In] double Angle, [In] double Value, [In, MarshalAs(UnmanagedType.BStr)] string ALabel, [In, ComAliasName("stdole.OLE_COLOR")] uint Valu);
    }
}
