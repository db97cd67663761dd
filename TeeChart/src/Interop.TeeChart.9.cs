/*
 * Declares managed views of COM interfaces exposed by a chart component so .NET code can call into
 * it: fonts, analysis functions, OpenGL lighting, 2D and 3D points, panel lists, list boxes and
 * print previewers. Each interface is ComImport with a fixed GUID, and most members carry a DispId
 * plus InternalCall, so the runtime routes every call to the COM object rather than to managed
 * bodies. Several getters hand out further interfaces (the as... members of ITeeFunction,
 * ITeeFont.Shadow, ITeeOpenGL.LightPosition, ITeePreviewer.Options), so callers reach one object
 * from another. The two event interfaces are pure dispinterfaces, each paired with a delegate of
 * identical signature for managed handlers.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// TypeLibType 4160 combines FDispatchable and FDual, so this font interface can be called
    /// late-bound through IDispatch by DispId or early-bound through its vtable, where slot order
    /// follows declaration order.
    /// </summary>
    [ComImport()]
    [Guid("3B2B9819-FBBF-11D4-93CA-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface ITeeFont : IChartFont
    {
        /// <summary>
        /// The face name crosses the boundary as a COM BSTR in both directions, on the getter's
        /// return value and on the setter's In parameter.
        /// </summary>
        [DispId(1)]
        string Name
        {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2)]
        int Size
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(2)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(3)]
        bool Bold
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(4)]
        bool Italic
        {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(4)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(5)]
        bool Underline
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(6)]
        bool Strikethrough
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Declared as a 16-bit short, so managed callers can only pass values in the range -32768
        /// to 32767.
        /// </summary>
        [DispId(8)]
        short Charset
        {
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(8)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Typed as uint and tagged with the stdole OLE_COLOR alias so type-library tools see a
        /// color type; managed code passes the raw 32-bit value, not a System.Drawing.Color.
        /// </summary>
        [DispId(9)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            [DispId(9)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(9)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Height keeps DispId 7 yet sits after Color (DispId 9); late-bound calls resolve by
        /// DispId, but vtable calls use declaration position, so moving or sorting these blocks
        /// changes which native slot is invoked.
        /// </summary>
        [DispId(7)]
        int Height
        {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(7)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Only a getter is declared, so assigning this property from managed code does not
        /// compile.
        /// </summary>
        [DispId(10)]
        int PixelsPerInch
        {
            [DispId(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(11)]
        int InterCharSize
        {
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(11)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read-only and returned as a COM interface pointer; any shadow change has to go through
        /// the setters of the returned ITeeShadow.
        /// </summary>
        [DispId(12)]
        ITeeShadow Shadow
        {
            [DispId(12)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// Dual, dispatchable interface for a chart function; DispIds are not in declaration order
    /// (BeginUpdate and EndUpdate sit between asStdDeviation and asRSI), so the member order here
    /// must stay as declared for vtable calls.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C104AD-FB89-11D4-93C9-006008A7EED4")]
    public interface ITeeFunction
    {
        [DispId(1)]
        double Period
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Each as... getter returns a differently typed interface pointer, marshaled with
        /// UnmanagedType.Interface, for one specific function kind.
        /// </summary>
        [DispId(2)]
        ICurveFittingFunction asCurveFit
        {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(3)]
        IExpAvgFunction asExpAvg
        {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(4)]
        IMovingAvgFunction asMovAvg
        {
            [DispId(4)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The enum crosses COM as its underlying integer value.
        /// </summary>
        [DispId(5)]
        EFunctionPeriodStyle PeriodStyle
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(6)]
        EFunctionPeriodAlign PeriodAlign
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(7)]
        IStdDeviationFunction asStdDeviation
        {
            [DispId(7)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// BeginUpdate and EndUpdate take no arguments and return nothing; they occupy adjacent
        /// DispIds 8 and 9.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeginUpdate();
        
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EndUpdate();
        
        [DispId(10)]
        IRSIFunction asRSI
        {
            [DispId(10)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(11)]
        IBollingerFunction asBollinger
        {
            [DispId(11)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(12)]
        IADXFunction asADX
        {
            [DispId(12)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(13)]
        IMACDFunction asMACD
        {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(14)]
        IRMSFunction asRMS
        {
            [DispId(14)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(15)]
        IAverageFunction asAverage
        {
            [DispId(15)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// TypeLibType 4176 adds FHidden to FDispatchable and FDual; DispId -552 is the standard OLE
    /// dispatch ID for showing a control's About box.
    /// </summary>
    [ComImport()]
    [Guid("B6C10513-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4176)))]
    public interface ITeeLinked
    {
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
    }
    
    /// <summary>
    /// COM interop does not give a derived interface the vtable slots of its base, so AboutBox from
    /// ITeeLinked is declared again first, keeping the native slot layout aligned.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4176)))]
    [Guid("B6C1052B-FB89-11D4-93C9-006008A7EED4")]
    public interface ITeeListBox : ITeeLinked
    {
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// Takes no arguments; whatever series refresh it triggers happens on the COM side.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void UpdateSeries();
    }
    
    /// <summary>
    /// InterfaceType 2 is InterfaceIsIDispatch, making this a pure dispinterface: events arrive
    /// through IDispatch::Invoke and are matched only by DispId, so the DispId must match the
    /// source object.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4096)))]
    [InterfaceType(((short)(2)))]
    [Guid("B6C1052C-FB89-11D4-93C9-006008A7EED4")]
    public interface ITeeListBoxEvents
    {
        /// <summary>
        /// PreserveSig stops the HRESULT from being turned into an exception; with a void signature
        /// the result is simply discarded.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDblClickSeries([In()] int SeriesIndex);
    }
    
    /// <summary>
    /// Same single int parameter as OnDblClickSeries; ComVisible(false) keeps this delegate out of
    /// any exported type library.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITeeListBoxEvents_OnDblClickSeriesEventHandler([In()] int SeriesIndex);
    
    /// <summary>
    /// Dual, dispatchable interface for OpenGL rendering settings; Active (DispId 3) is declared
    /// before AmbientLight (DispId 1), and that declaration order fixes vtable slots.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("B6C10538-FB89-11D4-93C9-006008A7EED4")]
    public interface ITeeOpenGL
    {
        [DispId(3)]
        bool Active
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1)]
        int AmbientLight
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// No setter is declared, so the interface offers no way to replace the point; only its X,
        /// Y and Z can be set through the returned ITeePoint3D.
        /// </summary>
        [DispId(2)]
        ITeePoint3D LightPosition
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same raw OLE_COLOR uint convention as ITeeFont.Color.
        /// </summary>
        [DispId(4)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint LightColor
        {
            [return: ComAliasName("stdole.OLE_COLOR")]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(4)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(5)]
        bool FontOutlines
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(6)]
        bool ShadeQuality
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// Index is passed straight to the COM object; no range check happens on the managed side.
    /// </summary>
    [ComImport()]
    [Guid("CF5DFD57-E60D-11D4-93A2-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface ITeePanelsList
    {
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In()] int Index);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();
        
        /// <summary>
        /// Read-only count; Delete and Clear are the only mutating members here.
        /// </summary>
        [DispId(4)]
        int Count
        {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    [ComImport()]
    [Guid("B6C10533-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface ITeePoint2D
    {
        [DispId(1)]
        double X
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2)]
        double Y
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(2)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// X and Y are repeated with the same DispIds 1 and 2 so the derived vtable starts with the
    /// base slots; Z then follows at DispId 3.
    /// </summary>
    [ComImport()]
    [Guid("B6C10534-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4160)))]
    public interface ITeePoint3D : ITeePoint2D
    {
        [DispId(1)]
        double X
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2)]
        double Y
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(2)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(3)]
        double Z
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// Hidden dual interface; AboutBox is redeclared first for the same vtable alignment reason as
    /// ITeeListBox.
    /// </summary>
    [ComImport()]
    [Guid("252A62F5-0C94-48E0-90AD-7B64200E53C1")]
    [TypeLibType(((short)(4176)))]
    public interface ITeePreviewPanel : ITeeLinked
    {
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Repaint();
        
        /// <summary>
        /// The chart object is passed as a COM interface pointer via UnmanagedType.Interface.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddChart([In()] [MarshalAs(UnmanagedType.Interface)] TChart Value);
        
        /// <summary>
        /// PrintPage (DispId 18) is declared before AddChartLink (DispId 16); vtable slots follow
        /// this order, not the DispId values.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PrintPage();
        
        /// <summary>
        /// Takes an integer link value rather than a chart object; AddChart is the overload-like
        /// counterpart taking TChart.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddChartLink([In()] int Value);
    }
    
    [ComImport()]
    [TypeLibType(((short)(4096)))]
    [InterfaceType(((short)(2)))]
    [Guid("26F54550-BCB7-4CAE-B817-0D681FEF07F7")]
    public interface ITeePreviewPanelEvents
    {
        /// <summary>
        /// Arguments arrive in the order flag, Left, Top, Right, Bottom; the delegate below must
        /// keep exactly this order and these types.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnChangeMargins(
            [In()] bool DisableProportional, 
            [In()] int Left, 
            [In()] int Top, 
            [In()] int Right, 
            [In()] int Bottom);
    }
    
    /// <summary>
    /// Mirrors OnChangeMargins parameter for parameter so a managed handler can be bound to the
    /// event.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITeePreviewPanelEvents_OnChangeMarginsEventHandler(
        [In()] bool DisableProportional, 
        [In()] int Left, 
        [In()] int Top, 
        [In()] int Right, 
        [In()] int Bottom);
    
    [ComImport()]
    [Guid("B6C1052F-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibType(((short)(4176)))]
    public interface ITeePreviewer : ITeeLinked
    {
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowPreview();

        /// <summary>
        /// Chart and ChartLink declare setters only, so managed code can assign them but never read
        /// them back.
        /// </summary>
        [DispId(44)]
        TChart Chart { [DispId(44)] [param: In()] set; }
        [DispId(1)]
        int ChartLink { [DispId(1)] [param: In()] set; }
        /// <summary>
        /// Without MarshalAs, a string on a COM interface method defaults to BSTR, the same form
        /// ITeeFont.Name requests explicitly.
        /// </summary>
        [DispId(2)]
        string PreviewTitle { [DispId(2)] get; [DispId(2)] [param: In()] set; }
        /// <summary>
        /// Raw 32-bit color value; unlike the other color members it carries no OLE_COLOR alias.
        /// </summary>
        [DispId(4)]
        uint PaperColor { [DispId(4)] get; [DispId(4)] [param: In()] set; }
        /// <summary>
        /// Getter only; the link value is produced by the COM object.
        /// </summary>
        [DispId(5)]
        int PreviewerLink { [DispId(5)] get; }
        [DispId(6)]
        bool Maximized { [DispId(6)] get; [DispId(6)] [param: In()] set; }
        /// <summary>
        /// Read-only; option changes go through the returned ITeePreviewerOptions interface.
        /// </summary>
        [DispId(7)]
        ITeePreviewerOptions Options { [DispId(7)] get; }
    }
}
