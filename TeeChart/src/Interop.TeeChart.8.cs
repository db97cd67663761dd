/*
 * Declares managed views of COM interfaces that a chart control exposes, so .NET code can call
 * into it through runtime callable wrappers; nothing here has an implementation. Each interface is
 * marked ComImport with a fixed GUID: casting a COM object to one of them runs QueryInterface for
 * that GUID, and calls then go through vtable slots (in member declaration order) or through
 * IDispatch by DispId. IStrings is an enumerable collection of VARIANT items, ISurfaceSeries
 * carries grid, palette and drawing settings, and ITChart creates, removes and returns series by
 * int index and hands out sub-objects such as axes and legend. Values cross as VARIANT, BSTR,
 * OLE_COLOR integers or further interface pointers, all converted by the interop marshaler.
 */
namespace TeeChart
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport means the runtime supplies the object: casting a COM object to IStrings fails with
    /// InvalidCastException if it does not answer QueryInterface for this GUID. TypeLibType 4160 is
    /// 0x1000 plus 0x40, that is FDispatchable and FDual, so the interface is callable both through
    /// IDispatch and through its vtable.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C1048E-FB89-11D4-93C9-006008A7EED4")]
    public interface IStrings : System.Collections.IEnumerable {
        
        /// <summary>
        /// With no InterfaceType attribute the interface is treated as dual, so member order here
        /// is vtable slot order; moving or inserting a member shifts every later early-bound call
        /// onto the wrong native function. DispId 0 makes this indexer the default member, and
        /// IndexerName renames its generated accessors so they do not clash with the explicit
        /// get_Item and set_Item below.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("ControlDefault")]
        [System.Runtime.InteropServices.DispId(0)]
        object this[[System.Runtime.InteropServices.InAttribute()] int Index] {
            // The element comes back as a VARIANT (UnmanagedType.Struct on object), so a VT_I4
            // item arrives as a boxed int and a VT_BSTR item as a string.
            [System.Runtime.InteropServices.DispId(0)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)]
                    get;
            // Setting converts the managed object to a VARIANT, so the value must be of a type
            // that maps to one; a null reference goes across as an empty VARIANT.
            [System.Runtime.InteropServices.DispId(0)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)]
                    set;
        }
            
        /// <summary>
        /// Count is a method, not a property, so each call is a separate cross-boundary call;
        /// reading it once before a loop only holds while nothing is added or removed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        int Count();
            
        /// <summary>
        /// Explicit accessor pair under DispId 2, separate from the DispId 0 indexer above; both
        /// take an int Index and a VARIANT value, and which one a caller uses decides which native
        /// entry point runs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)]
        object get_Item([System.Runtime.InteropServices.InAttribute()] int Index);
            
        /// <summary>
        /// set_Item shares DispId 2 with get_Item; for early-bound calls only its vtable slot
        /// counts, so it has to keep its place in the declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        void set_Item([System.Runtime.InteropServices.InAttribute()] int Index, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)] object Value);
            
        [System.Runtime.InteropServices.DispId(3)]
        void Remove([System.Runtime.InteropServices.InAttribute()] int Index);
            
        [System.Runtime.InteropServices.DispId(4)]
        void Clear();
            
        /// <summary>
        /// AItem travels as a VARIANT, and the control's int result is passed back unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        int Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)] object AItem);
            
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, the standard id for a collection enumerator. The custom
        /// marshaler wraps the returned IEnumVARIANT in an IEnumerator, which is what lets foreach
        /// over an IStrings reference walk the items through the IEnumerable base; each element
        /// comes out as a VARIANT converted to object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers" +
            ", Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
    }
    
    
    /// <summary>
    /// Same type-library flags as IStrings. The vtable slots of a ComImport interface come only
    /// from the members declared in it, so the order here must match the native layout regardless
    /// of the ICustom3DGridSeries base.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C10508-FB89-11D4-93C9-006008A7EED4")]
    public interface ISurfaceSeries : ICustom3DGridSeries {
        
        /// <summary>
        /// Takes three double coordinates, a label sent as BSTR and a colour. The last parameter,
        /// named Value, is an OLE_COLOR laid out as 0x00BBGGRR in a uint, so pure red is 0x000000FF
        /// (255) and pure blue 0x00FF0000.
        /// </summary>
        [System.Runtime.InteropServices.DispId(14)]
        int AddXYZ([System.Runtime.InteropServices.InAttribute()] double AX, [System.Runtime.InteropServices.InAttribute()] double AY, [System.Runtime.InteropServices.InAttribute()] double AZ, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.BStr)] string AXLabel, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint Value);
            
        [System.Runtime.InteropServices.DispId(1)]
        double MaxZValue();
            
        [System.Runtime.InteropServices.DispId(2)]
        double MinZValue();
            
        [System.Runtime.InteropServices.DispId(9)]
        int TimesZOrder {
            [System.Runtime.InteropServices.DispId(9)]
            get;
            [System.Runtime.InteropServices.DispId(9)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
            
        [System.Runtime.InteropServices.DispId(13)]
        IValueList ZValues {
            [System.Runtime.InteropServices.DispId(13)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
                    get;
        }
            
        /// <summary>
        /// IndexerName renames this indexer's accessors to ZValue and DispId 5 routes it; it reads
        /// and writes one double per int Index, through an entry point separate from the ZValues
        /// list under DispId 13.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("ZValue")]
        [System.Runtime.InteropServices.DispId(5)]
        double this[[System.Runtime.InteropServices.InAttribute()] int Index] {
            [System.Runtime.InteropServices.DispId(5)]
            get;
            [System.Runtime.InteropServices.DispId(5)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Brush, Pen and SideBrush are get-only: the caller receives an interface pointer
        /// (UnmanagedType.Interface) and changes settings on that returned object, since no setter
        /// exists to assign a new one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(131)]
        IBrush Brush {
            [System.Runtime.InteropServices.DispId(131)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
                    get;
        }
            
        [System.Runtime.InteropServices.DispId(134)]
        IPen Pen {
            [System.Runtime.InteropServices.DispId(134)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
                    get;
        }
            
        /// <summary>
        /// Each array is passed as its own VARIANT, so a managed double[] goes across as a
        /// SAFEARRAY of doubles inside it; the method returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(135)]
        void AddArrayXYZ([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)] object XArray, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)] object YArray, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Struct)] object ZArray);
            
        /// <summary>
        /// Pairs a double with an OLE_COLOR in the same 0x00BBGGRR layout and returns the control's
        /// int result.
        /// </summary>
        [System.Runtime.InteropServices.DispId(17)]
        int AddPalette([System.Runtime.InteropServices.InAttribute()] double Value, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint Color);
            
        /// <summary>
        /// StartColor, MidColor and EndColor all hold OLE_COLOR values as uint; a value whose high
        /// byte is 0x80 names a system colour by index rather than an RGB triple, so 0x80000005 is
        /// not read as blue, green and red bytes.
        /// </summary>
        [System.Runtime.InteropServices.DispId(10)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint StartColor {
            [System.Runtime.InteropServices.DispId(10)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    get;
            [System.Runtime.InteropServices.DispId(10)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    set;
        }
        
        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint EndColor {
            [System.Runtime.InteropServices.DispId(4)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    get;
            [System.Runtime.InteropServices.DispId(4)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    set;
        }
        
        [System.Runtime.InteropServices.DispId(8)]
        int PaletteSteps {
            [System.Runtime.InteropServices.DispId(8)]
            get;
            [System.Runtime.InteropServices.DispId(8)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(12)]
        bool UsePalette {
            [System.Runtime.InteropServices.DispId(12)]
            get;
            [System.Runtime.InteropServices.DispId(12)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(11)]
        bool UseColorRange {
            [System.Runtime.InteropServices.DispId(11)]
            get;
            [System.Runtime.InteropServices.DispId(11)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
            
        [System.Runtime.InteropServices.DispId(18)]
        void ClearPalette();
            
        [System.Runtime.InteropServices.DispId(19)]
        void CreateDefaultPalette([System.Runtime.InteropServices.InAttribute()] int NumSteps);
            
        /// <summary>
        /// Takes a double Y and returns an OLE_COLOR as uint, in the same 0x00BBGGRR layout as the
        /// colour properties.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([System.Runtime.InteropServices.InAttribute()] double Y);
        
        [System.Runtime.InteropServices.DispId(33)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint MidColor {
            [System.Runtime.InteropServices.DispId(33)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    get;
            [System.Runtime.InteropServices.DispId(33)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
                    set;
        }
        
        [System.Runtime.InteropServices.DispId(34)]
        void CreateRangePalette();
        
        /// <summary>
        /// EPaletteStyle crosses the boundary as its underlying integer value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(35)]
        EPaletteStyle PaletteStyle {
            [System.Runtime.InteropServices.DispId(35)]
            get;
            [System.Runtime.InteropServices.DispId(35)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(6)]
        int NumXValues {
            [System.Runtime.InteropServices.DispId(6)]
            get;
            [System.Runtime.InteropServices.DispId(6)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(7)]
        int NumZValues {
            [System.Runtime.InteropServices.DispId(7)]
            get;
            [System.Runtime.InteropServices.DispId(7)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
            
        /// <summary>
        /// Takes two int grid positions, X first and Z second, and returns a double; swapping the
        /// arguments still compiles because both are int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(15)]
        double GetXZValue([System.Runtime.InteropServices.InAttribute()] int X, [System.Runtime.InteropServices.InAttribute()] int Z);
        
        [System.Runtime.InteropServices.DispId(313)]
        bool IrregularGrid {
            [System.Runtime.InteropServices.DispId(313)]
            get;
            [System.Runtime.InteropServices.DispId(313)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(132)]
        bool DotFrame {
            [System.Runtime.InteropServices.DispId(132)]
            get;
            [System.Runtime.InteropServices.DispId(132)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(20)]
        bool WireFrame {
            [System.Runtime.InteropServices.DispId(20)]
            get;
            [System.Runtime.InteropServices.DispId(20)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(3)]
        IBrush SideBrush {
            [System.Runtime.InteropServices.DispId(3)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
                    get;
        }
        
        [System.Runtime.InteropServices.DispId(21)]
        bool SmoothPalette {
            [System.Runtime.InteropServices.DispId(21)]
            get;
            [System.Runtime.InteropServices.DispId(21)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
    }
    
    
    /// <summary>
    /// TypeLibType 4176 is 0x1000 plus 0x40 plus 0x10: the dispatchable and dual flags of the other
    /// interfaces together with FHidden, which hides the type from type-library browsers without
    /// changing how calls are made.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4176)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C10485-FB89-11D4-93C9-006008A7EED4")]
    public interface ITChart {
      
        /// <summary>
        /// DispId -552 is DISPID_ABOUTBOX, the standard id for a control's about dialog.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552)]
        void AboutBox();
            
        /// <summary>
        /// Series are addressed by int index across this interface: AddSeries and CloneSeries
        /// return an int, and most methods below take one; the kind of series is an ESeriesClass
        /// value passed as its integer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        int AddSeries([System.Runtime.InteropServices.InAttribute()] ESeriesClass SeriesClass);
            
        [System.Runtime.InteropServices.DispId(29)]
        void ChangeSeriesType([System.Runtime.InteropServices.InAttribute()] int SeriesIndex, [System.Runtime.InteropServices.InAttribute()] ESeriesClass NewSeriesType);
            
        [System.Runtime.InteropServices.DispId(30)]
        int CloneSeries([System.Runtime.InteropServices.InAttribute()] int SourceSeriesIndex);
            
        /// <summary>
        /// The device context goes across as a plain int, and the rectangle is given by four edges
        /// rather than a size, so a 400 by 300 area at the origin is 0, 0, 400, 300.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        void Draw([System.Runtime.InteropServices.InAttribute()] int DC, [System.Runtime.InteropServices.InAttribute()] int Left, [System.Runtime.InteropServices.InAttribute()] int Top, [System.Runtime.InteropServices.InAttribute()] int Right, [System.Runtime.InteropServices.InAttribute()] int Bottom);
            
        [System.Runtime.InteropServices.DispId(32)]
        void ExchangeSeries([System.Runtime.InteropServices.InAttribute()] int Series1, [System.Runtime.InteropServices.InAttribute()] int Series2);
            
        /// <summary>
        /// Passes an EDateTimeStep enum value as its integer and returns the control's double
        /// result.
        /// </summary>
        [System.Runtime.InteropServices.DispId(33)]
        double GetDateTimeStep([System.Runtime.InteropServices.InAttribute()] EDateTimeStep DateTimeStep);
            
        /// <summary>
        /// CheckBackgroundColor here and in IsFreeSeriesColor is a bool, which COM interop marshals
        /// by default as VARIANT_BOOL, so true reaches the control as -1 and false as 0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(34)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint GetFreeSeriesColor([System.Runtime.InteropServices.InAttribute()] bool CheckBackgroundColor);
            
        [System.Runtime.InteropServices.DispId(35)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
        ISeries GetLabelsSeries([System.Runtime.InteropServices.InAttribute()] EAxisType DestAxis);
            
        [System.Runtime.InteropServices.DispId(36)]
        bool IsFreeSeriesColor([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] uint AColor, [System.Runtime.InteropServices.InAttribute()] bool CheckBackgroundColor);
            
        [System.Runtime.InteropServices.DispId(37)]
        void RemoveAllSeries();
            
        [System.Runtime.InteropServices.DispId(38)]
        void RemoveSeries([System.Runtime.InteropServices.InAttribute()] int SeriesIndex);
            
        [System.Runtime.InteropServices.DispId(39)]
        void Repaint();
            
        /// <summary>
        /// The result comes back as a BSTR and reaches the caller as a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(40)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.BStr)]
        string SeriesTitleLegend([System.Runtime.InteropServices.InAttribute()] int ASeriesIndex);
            
        /// <summary>
        /// The default is a C# optional parameter: a call that omits SeriesIndex compiles to
        /// ShowEditor(-1), so the control always receives an explicit value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(41)]
        void ShowEditor(int SeriesIndex=-1);
            
        [System.Runtime.InteropServices.DispId(42)]
        void StopMouse();
            
        [System.Runtime.InteropServices.DispId(46)]
        void EditOneSeries([System.Runtime.InteropServices.InAttribute()] int SeriesIndex);
            
        [System.Runtime.InteropServices.DispId(50)]
        void ChartRect([System.Runtime.InteropServices.InAttribute()] int Left, [System.Runtime.InteropServices.InAttribute()] int Top, [System.Runtime.InteropServices.InAttribute()] int Right, [System.Runtime.InteropServices.InAttribute()] int Bottom);
            
        [System.Runtime.InteropServices.DispId(55)]
        void ClearChart();
            
        [System.Runtime.InteropServices.DispId(54)]
        void RefreshData();
            
        /// <summary>
        /// Returns the ISeries interface for an index; reaching members of a more specific
        /// interface such as ISurfaceSeries means casting the result, which runs QueryInterface and
        /// throws InvalidCastException if the series does not support it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(56)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(UnmanagedType.Interface)]
                ISeries Series([System.Runtime.InteropServices.InAttribute()] int SeriesIndex);

        // Properties the program reads; their DispIds were chosen for this build.
        [DispId(1)]
        IAxes Axis { [DispId(1)] get; }
        /// <summary>
        /// These get-only properties follow Series in the declaration, so their vtable slots come
        /// last; their DispIds 1 to 7 stay clear of the method ids above, which run from 28 upward
        /// apart from -552, and the short [DispId] form works through the using directive at the
        /// top of the namespace.
        /// </summary>
        [DispId(2)]
        ICanvas Canvas { [DispId(2)] get; }
        [DispId(3)]
        ITitles Header { [DispId(3)] get; }
        [DispId(4)]
        ILegend Legend { [DispId(4)] get; }
        [DispId(5)]
        IPanel Panel { [DispId(5)] get; }
        [DispId(6)]
        IScroll Scroll { [DispId(6)] get; }
        [DispId(7)]
        IZoom Zoom { [DispId(7)] get; }
    }


}
