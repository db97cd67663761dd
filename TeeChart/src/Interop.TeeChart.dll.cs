/*
 * Declares the managed view of a COM charting library: interfaces imported with ComImport, whose
 * members the runtime forwards to a native object, and delegate types for event callbacks. A
 * caller casts a native object to one of these interfaces, and each property or method call is
 * routed to the COM implementation either by its DispId or by its vtable slot. Nothing is held on
 * the managed side, so every value read or written here lives in the native object. The Guid and
 * DispId values must match the native type library, because they decide which native member a call
 * reaches.
 */
namespace TeeChart
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// InterfaceType value 2 is ComInterfaceType.InterfaceIsIDispatch, so calls on this interface
    /// go through IDispatch.Invoke by DispId rather than through a vtable slot; member order here
    /// does not affect binding, but the DispId does.
    /// </summary>
    [InterfaceType(((short)(2)))]
    [TypeLibType(((short)(4096)))]
    [GuidAttribute("B6C10529-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeCommanderEvents
    {
        
        /// <summary>
        /// PreserveSig keeps the signature as written, so the runtime does not turn a failing
        /// HRESULT into an exception for this call; DispId 1 is the identifier Invoke receives for
        /// this member.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void OnEditedChart();
    }
    
    /// <summary>
    /// Managed handler type with the same empty signature as OnEditedChart; ComVisible(false) keeps
    /// the delegate itself out of any type library exported from this assembly.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITeeCommanderEvents_OnEditedChartEventHandler();
    /// <summary>
    /// This interface and the ones after it carry no InterfaceType attribute, so the runtime treats
    /// them as dual. Early-bound calls use the vtable, so members must stay in the type library's
    /// order, and adding, removing or reordering one shifts every later slot.
    /// </summary>
    [TypeLibType(((short)(4176)))]
    [GuidAttribute("B6C1052E-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeEditor : ITeeLinked
    {

        /// <summary>
        /// DispId -552 is the standard OLE identifier for an about box, which lets generic hosts
        /// find this method without knowing the interface.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// InternalCall marks the body as supplied by the runtime's COM call path; there is no
        /// managed implementation to step into or edit.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowEditor();

        /// <summary>
        /// Write-only from .NET because there is no getter, so the current chart cannot be read
        /// back through this interface; [param: In()] marks the value as passed one way into the
        /// native object.
        /// </summary>
        [DispId(44)]
        TChart Chart { [DispId(44)] [param: In()] set; }
        /// <summary>
        /// ChartLink takes an int rather than a TChart reference, and like Chart it is set-only.
        /// </summary>
        [DispId(1)]
        int ChartLink { [DispId(1)] [param: In()] set; }
        [DispId(2)]
        string EditorTitle { [DispId(2)] get; [DispId(2)] [param: In()] set; }
        /// <summary>
        /// Enum-typed property; the enum crosses the COM boundary as its underlying integer value.
        /// </summary>
        [DispId(3)]
        ETeeEditorPage DefaultPage { [DispId(3)] get; [DispId(3)] [param: In()] set; }
        [DispId(5)]
        bool AutoRepaint { [DispId(5)] get; [DispId(5)] [param: In()] set; }
        /// <summary>
        /// Getter only, so the returned ITeeEditorShowPages object cannot be replaced; changes go
        /// through that object's own boolean properties.
        /// </summary>
        [DispId(6)]
        ITeeEditorShowPages ShowPages { [DispId(6)] get; }
        /// <summary>
        /// Here EditorLink is read-only, while ITeeCommander declares an EditorLink of the same int
        /// type that is set-only.
        /// </summary>
        [DispId(8)]
        int EditorLink { [DispId(8)] get; }
        [DispId(7)]
        ITeeEditorOptions Options { [DispId(7)] get; }
    }

    /// <summary>
    /// MarkText is a ref string marshalled as a BSTR in both directions: the handler receives the
    /// current text, and whatever it assigns is marshalled back to the native caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnGetSeriesMarkEventHandler([In()] int SeriesIndex, [In()] int ValueIndex, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string MarkText);
    
    /// <summary>
    /// AStyle is passed by ref, so a handler may assign a new EPointerStyle for the given series
    /// and value index, and that value is copied back out.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnGetSeriesPointerStyleEventHandler([In()] int SeriesIndex, [In()] int ValueIndex, [In(), Out()] ref EPointerStyle AStyle);
    
    /// <summary>
    /// Same in/out BSTR pattern as MarkText; Tool arrives as a plain int.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnMarkTipToolGetTextEventHandler([In()] int Tool, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string Text);
    
    /// <summary>
    /// Mouse down and mouse up share this shape: button, shift state and X and Y, all passed in by
    /// value.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnMouseDownEventHandler([In()] EMouseButton Button, [In()] EShiftState Shift, [In()] int X, [In()] int Y);
    
    /// <summary>
    /// The move handler gets no EMouseButton argument, only the shift state and the position.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnMouseMoveEventHandler([In()] EShiftState Shift, [In()] int X, [In()] int Y);
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnMouseUpEventHandler([In()] EMouseButton Button, [In()] EShiftState Shift, [In()] int X, [In()] int Y);
    
    /// <summary>
    /// This and the other parameterless delegates below give their handlers no arguments at all.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnNearestToolChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnPageChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnResizeEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnScrollEventHandler();
    
    /// <summary>
    /// Only the series index is passed, by value; the before-draw delegate has the same shape.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnSeriesAfterDrawValuesEventHandler([In()] int SeriesIndex);
    
    /// <summary>
    /// MoreValues is an in/out bool: the handler sees the incoming value and may overwrite it, and
    /// the result is marshalled back to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITChartEvents_OnSeriesBeforeAddEventHandler([In()] int SeriesIndex, [In(), Out()] ref bool MoreValues);
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnSeriesBeforeDrawValuesEventHandler([In()] int SeriesIndex);
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnStartDragEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnTimerEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnUndoZoomEventHandler();
    
    [ComVisible(false)]
    public delegate void ITChartEvents_OnZoomEventHandler();
    
    /// <summary>
    /// Dual interface deriving from ITeeLinked; its Guid is the identifier QueryInterface is asked
    /// for, so it must match the native definition exactly.
    /// </summary>
    [TypeLibType(((short)(4176)))]
    [GuidAttribute("B6C1052A-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeCommander : ITeeLinked
    {
        /// <summary>
        /// Reuses DispId -552 from ITeeEditor.AboutBox; DispIds are scoped per interface, so the
        /// repeat does not clash.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        [DispId(44)]
        TChart Chart { [DispId(44)] [param: In()] set; }
        [DispId(1)]
        int ChartLink { [DispId(1)] [param: In()] set; }
        [DispId(2)]
        bool LabelValues { [DispId(2)] get; [DispId(2)] [param: In()] set; }
        /// <summary>
        /// DispId -501 is the standard OLE back-color identifier; unlike ITeeCustomShape.Color this
        /// uint carries no OLE_COLOR alias, though both are 32-bit values.
        /// </summary>
        [DispId(-501)]
        uint Color { [DispId(-501)] get; [DispId(-501)] [param: In()] set; }
        /// <summary>
        /// DispId -514 is the standard OLE Enabled identifier.
        /// </summary>
        [DispId(-514)]
        bool Enabled { [DispId(-514)] get; [DispId(-514)] [param: In()] set; }
        /// <summary>
        /// Editor and Previewer are set-only object references, with no getter to read them back.
        /// </summary>
        [DispId(3)]
        TeeEditor Editor { [DispId(3)] [param: In()] set; }
        [DispId(4)]
        TeePreviewer Previewer { [DispId(4)] [param: In()] set; }
        /// <summary>
        /// EditorLink and PreviewerLink take int values in place of object references and are
        /// set-only.
        /// </summary>
        [DispId(5)]
        int EditorLink { [DispId(5)] [param: In()] set; }
        [DispId(6)]
        int PreviewerLink { [DispId(6)] [param: In()] set; }
        [DispId(7)]
        bool Vertical { [DispId(7)] get; [DispId(7)] [param: In()] set; }
        /// <summary>
        /// Declared as object, so the value crosses as a VARIANT: the runtime picks the VARIANT
        /// type from the managed value's runtime type, and the getter returns whatever managed type
        /// matches the native VARIANT.
        /// </summary>
        [DispId(9)]
        object Controls { [DispId(9)] get; [DispId(9)] [param: In()] set; }
        /// <summary>
        /// DispId 8 is declared after DispId 9; DispIds need not follow declaration order, but in a
        /// dual interface the declaration order still fixes the vtable slots.
        /// </summary>
        [DispId(8)]
        object Buttons { [DispId(8)] get; [DispId(8)] [param: In()] set; }
    }
    
    /// <summary>
    /// Every member is a boolean property whose get and set each carry InternalCall and repeat the
    /// property's DispId on the accessor itself.
    /// </summary>
    [TypeLibType(((short)(4160)))]
    [GuidAttribute("B6C10536-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeEditorOptions
    {
        
        /// <summary>
        /// DispIds run from 1 to 7 in declaration order. A getter and its setter share one DispId,
        /// and Invoke tells them apart by the property-get or property-put flag.
        /// </summary>
        [DispId(1)]
        bool Add
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [param: In()]
            set;
        }
        
        [DispId(2)]
        bool Delete
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(2)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(2)]
            [param: In()]
            set;
        }
        
        [DispId(3)]
        bool Change
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            [param: In()]
            set;
        }
        
        [DispId(4)]
        bool Clone
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(4)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(4)]
            [param: In()]
            set;
        }
        
        [DispId(5)]
        bool DataSource
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(5)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(5)]
            [param: In()]
            set;
        }
        
        [DispId(6)]
        bool Title
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(6)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(6)]
            [param: In()]
            set;
        }
        
        [DispId(7)]
        bool Help
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(7)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(7)]
            [param: In()]
            set;
        }
    }
    
    /// <summary>
    /// Sixteen boolean properties with DispIds 1 to 16 in declaration order, declared the same way
    /// as ITeeEditorOptions.
    /// </summary>
    [TypeLibType(((short)(4160)))]
    [GuidAttribute("B6C10535-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeEditorShowPages
    {
        
        [DispId(1)]
        bool Main
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1)]
            [param: In()]
            set;
        }
        
        [DispId(2)]
        bool General
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(2)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(2)]
            [param: In()]
            set;
        }
        
        [DispId(3)]
        bool Axis
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            [param: In()]
            set;
        }
        
        [DispId(4)]
        bool Titles
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(4)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(4)]
            [param: In()]
            set;
        }
        
        [DispId(5)]
        bool Legend
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(5)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(5)]
            [param: In()]
            set;
        }
        
        [DispId(6)]
        bool Panel
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(6)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(6)]
            [param: In()]
            set;
        }
        
        [DispId(7)]
        bool Paging
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(7)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(7)]
            [param: In()]
            set;
        }
        
        [DispId(8)]
        bool Walls
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(8)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(8)]
            [param: In()]
            set;
        }
        
        [DispId(9)]
        bool Aspect
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(9)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(9)]
            [param: In()]
            set;
        }
        
        [DispId(10)]
        bool SeriesGeneral
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(10)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(10)]
            [param: In()]
            set;
        }
        
        [DispId(11)]
        bool SeriesMarks
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(11)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(11)]
            [param: In()]
            set;
        }
        
        [DispId(12)]
        bool Tools
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(12)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(12)]
            [param: In()]
            set;
        }
        
        [DispId(13)]
        bool SeriesData
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(13)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(13)]
            [param: In()]
            set;
        }
        
        [DispId(14)]
        bool ExportDialog
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(14)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(14)]
            [param: In()]
            set;
        }
        
        [DispId(15)]
        bool PrintPreview
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(15)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(15)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Last slot in the interface: a property added after it takes the next vtable position,
        /// while one inserted earlier would shift OpenGL and every member after the insertion
        /// point.
        /// </summary>
        [DispId(16)]
        bool OpenGL
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(16)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(16)]
            [param: In()]
            set;
        }
    }
    
    /// <summary>
    /// DispIds in this interface are sparse, running from 101 to 1013, and out of order, so each
    /// must be copied exactly from the type library rather than renumbered.
    /// </summary>
    [TypeLibType(((short)(4160)))]
    [GuidAttribute("B6C10495-FB89-11D4-93C9-006008A7EED4")]
    [ComImport()]
    public interface ITeeCustomShape
    {
        /// <summary>
        /// ComAliasName marks the uint as stdole.OLE_COLOR on both get and set, so metadata readers
        /// see it as a color; at runtime it is still a 32-bit unsigned value.
        /// </summary>
        [DispId(108)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(108)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(108)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// Getter only, returned as a COM interface pointer wrapped by the runtime; the property
        /// can be read but never assigned.
        /// </summary>
        [DispId(104)]
        ITeeFont Font
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(104)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Same read-only interface-pointer pattern as Font.
        /// </summary>
        [DispId(101)]
        IGradient Gradient
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(101)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// ShadowSize uses DispId 1012 while ShadowColor next to it uses 102, so related members
        /// are paired by name here, not by number.
        /// </summary>
        [DispId(1012)]
        int ShadowSize
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1012)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1012)]
            [param: In()]
            set;
        }
        
        [DispId(102)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint ShadowColor
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(102)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(102)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// Transparent is a bool with DispId 1013, separate from the int Transparency below with
        /// DispId 126; they are independent members.
        /// </summary>
        [DispId(1013)]
        bool Transparent
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1013)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1013)]
            [param: In()]
            set;
        }
        
        [DispId(103)]
        EChartObjectShapeStyle ShapeStyle
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(103)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(103)]
            [param: In()]
            set;
        }
        
        [DispId(126)]
        int Transparency
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(126)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(126)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Read-only: the getter returns a TeeRect and there is no setter, so bounds cannot be
        /// assigned through this interface.
        /// </summary>
        [DispId(133)]
        TeeRect ShapeBounds
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(133)]
            get;
        }
        
        [DispId(313)]
        EPanelBevel Bevel
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(313)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(313)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// BevelWidth is an int that sits beside the EPanelBevel Bevel property, with the
        /// consecutive DispIds 313 and 314.
        /// </summary>
        [DispId(314)]
        int BevelWidth
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(314)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(314)]
            [param: In()]
            set;
        }
    }
}
