/*
 * Declares three COM interfaces that let .NET code drive a charting component's calendar and
 * candle series through runtime-callable wrappers. No member has a managed body: each call is
 * forwarded to the COM object behind the wrapper, and the Guid on each declaration selects it. A
 * calendar series hands out its cell style objects as ICalendarCell or ICalendarCellUpper. Candle
 * data goes in through AddCandle and is read back through IValueList properties. No InterfaceType
 * attribute is given, so each interface is dual, and the declaration order of its members fixes
 * the vtable slots used by early-bound calls.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// A cast from a COM object to this interface succeeds only if the object answers
    /// QueryInterface for this Guid. Editing the Guid, or reordering, adding or removing members,
    /// breaks early-bound binding to the existing component.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4160)))]
    [System.Runtime.InteropServices.Guid("E517CB27-1C48-11D5-9400-006008A7EED4")]
    public interface ICalendarCellUpper : ICalendarCell
    {
        /// <summary>
        /// Colors cross the boundary as a 32-bit unsigned value. ComAliasName only records the
        /// OLE_COLOR alias for tools and does not change marshaling. Callers must therefore convert
        /// a System.Drawing.Color themselves, for example with ColorTranslator.ToOle, and cast the
        /// result to uint.
        /// </summary>
        [System.Runtime.InteropServices.DispId(108)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            // The getter and setter carry the same DispId. Late-bound callers tell them apart by
            // the invoke kind, property get versus property put, so both accessors must keep the
            // identical number.
            [System.Runtime.InteropServices.DispId(108)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.InteropServices.DispId(108)]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        /// <summary>
        /// No setter is declared, so a font can't be replaced through this interface. The getter
        /// returns a COM interface reference wrapped in a runtime-callable wrapper, and its
        /// settings are changed through that object's own members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(104)]
        ITeeFont Font
        {
            [System.Runtime.InteropServices.DispId(104)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        /// <summary>
        /// Gradient follows the same pattern as Font: read-only here, and changed through the
        /// returned IGradient.
        /// </summary>
        [System.Runtime.InteropServices.DispId(101)]
        IGradient Gradient
        {
            [System.Runtime.InteropServices.DispId(101)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        /// <summary>
        /// The DispIds here do not follow declaration order: 1012 sits between 101 and 102. Sorting
        /// members by DispId would leave late-bound calls working but send early-bound calls to the
        /// wrong vtable slots.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1012)]
        int ShadowSize
        {
            [System.Runtime.InteropServices.DispId(1012)]
            get;
            [System.Runtime.InteropServices.DispId(1012)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        [System.Runtime.InteropServices.DispId(102)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint ShadowColor
        {
            [System.Runtime.InteropServices.DispId(102)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.InteropServices.DispId(102)]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        /// <summary>
        /// Transparent is a bool switch, while Transparency below is a separate int property with
        /// its own DispId. Setting one does not set the other through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1013)]
        bool Transparent
        {
            [System.Runtime.InteropServices.DispId(1013)]
            get;
            [System.Runtime.InteropServices.DispId(1013)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        [System.Runtime.InteropServices.DispId(103)]
        EChartObjectShapeStyle ShapeStyle
        {
            [System.Runtime.InteropServices.DispId(103)]
            get;
            [System.Runtime.InteropServices.DispId(103)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        [System.Runtime.InteropServices.DispId(126)]
        int Transparency
        {
            [System.Runtime.InteropServices.DispId(126)]
            get;
            [System.Runtime.InteropServices.DispId(126)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        /// <summary>
        /// ShapeBounds has only a getter, so bounds can be read but not assigned through this
        /// interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(133)]
        TeeRect ShapeBounds
        {
            [System.Runtime.InteropServices.DispId(133)]
            get;
        }
        [System.Runtime.InteropServices.DispId(313)]
        EPanelBevel Bevel
        {
            [System.Runtime.InteropServices.DispId(313)]
            get;
            [System.Runtime.InteropServices.DispId(313)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        [System.Runtime.InteropServices.DispId(314)]
        int BevelWidth
        {
            [System.Runtime.InteropServices.DispId(314)]
            get;
            [System.Runtime.InteropServices.DispId(314)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        /// <summary>
        /// Visible uses a small DispId (4), in the same range as Format (5) and UpperCase (6).
        /// Callers using late binding by number must not confuse these with the DispIds of other
        /// interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        bool Visible
        {
            [System.Runtime.InteropServices.DispId(4)]
            get;
            [System.Runtime.InteropServices.DispId(4)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        /// <summary>
        /// Format is marshaled as a BSTR in both directions. The marshaler allocates and frees the
        /// BSTR around each call, so callers work with ordinary managed strings.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        string Format
        {
            [System.Runtime.InteropServices.DispId(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispId(5)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        [System.Runtime.InteropServices.DispId(6)]
        bool UpperCase
        {
            [System.Runtime.InteropServices.DispId(6)]
            get;
            [System.Runtime.InteropServices.DispId(6)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// The calendar series declares no base interface here. Its styles are reached through the
    /// Days, Months, Trailing, Sunday, Today and Weekdays getters, and only Months and Weekdays
    /// return the ICalendarCellUpper form.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("01E6D0DA-07EE-11D5-93E4-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4160)))]
    public interface ICalendarSeries
    {
        
        /// <summary>
        /// Date is exchanged as a double, not a DateTime. No conversion happens in this
        /// declaration, so the numeric encoding of the date is whatever the component reads and
        /// writes.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        double Date
        {
            [System.Runtime.InteropServices.DispId(1)]
            get;
            [System.Runtime.InteropServices.DispId(1)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Each cell getter returns an interface reference and has no setter. Per-cell styling is
        /// changed through the returned object, never by assigning a new one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        ICalendarCell Days
        {
            [System.Runtime.InteropServices.DispId(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(3)]
        ICalendarCellUpper Months
        {
            [System.Runtime.InteropServices.DispId(3)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(4)]
        ICalendarCell Trailing
        {
            [System.Runtime.InteropServices.DispId(4)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(5)]
        ICalendarCell Sunday
        {
            [System.Runtime.InteropServices.DispId(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(6)]
        ICalendarCell Today
        {
            [System.Runtime.InteropServices.DispId(6)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(7)]
        ICalendarCellUpper Weekdays
        {
            [System.Runtime.InteropServices.DispId(7)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// NextMonth (DispId 9) and PreviousMonth (DispId 10) are declared ahead of
        /// NextButtonVisible (DispId 8). That order defines the vtable and must be kept as is.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        void NextMonth();
        
        [System.Runtime.InteropServices.DispId(10)]
        void PreviousMonth();
        
        /// <summary>
        /// RectCell takes the column first and the row second, both passed by value. Swapping them
        /// compiles silently and asks for a different cell.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11)]
        TeeRect RectCell([System.Runtime.InteropServices.In()] int Column, [System.Runtime.InteropServices.In()] int Row);
        
        /// <summary>
        /// Rows is a method rather than a property. Each read is a separate call into the component
        /// with DispId 12.
        /// </summary>
        [System.Runtime.InteropServices.DispId(12)]
        int Rows();
        
        [System.Runtime.InteropServices.DispId(13)]
        TeeRect SeriesRect();
        
        /// <summary>
        /// NextButtonVisible and PreviousButtonVisible use DispIds 8 and 14, which are not adjacent
        /// even though the properties are paired.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        bool NextButtonVisible
        {
            [System.Runtime.InteropServices.DispId(8)]
            get;
            [System.Runtime.InteropServices.DispId(8)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(14)]
        bool PreviousButtonVisible
        {
            [System.Runtime.InteropServices.DispId(14)]
            get;
            [System.Runtime.InteropServices.DispId(14)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// Extends IPointSeries. Candle prices are held in four IValueList objects for open, high, low
    /// and close, plus DateValues, and each is exposed as a read-only reference.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("B6C104DC-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(4160)))]
    public interface ICandleSeries : IPointSeries
    {
        
        [System.Runtime.InteropServices.DispId(1)]
        IPointer Pointer
        {
            [System.Runtime.InteropServices.DispId(1)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(2)]
        bool Dark3D
        {
            [System.Runtime.InteropServices.DispId(2)]
            get;
            [System.Runtime.InteropServices.DispId(2)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(35)]
        ECandleStyle CandleStyle
        {
            [System.Runtime.InteropServices.DispId(35)]
            get;
            [System.Runtime.InteropServices.DispId(35)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(36)]
        int CandleWidth
        {
            [System.Runtime.InteropServices.DispId(36)]
            get;
            [System.Runtime.InteropServices.DispId(36)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The five value lists have only getters. Individual values are edited through the
        /// returned IValueList objects, while whole candles are added with AddCandle.
        /// </summary>
        [System.Runtime.InteropServices.DispId(30)]
        IValueList CloseValues
        {
            [System.Runtime.InteropServices.DispId(30)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(31)]
        IValueList DateValues
        {
            [System.Runtime.InteropServices.DispId(31)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// DownCloseColor and UpCloseColor are OLE_COLOR values like the cell colors. They need the
        /// same uint conversion, and the two must not be mixed up because they carry different
        /// DispIds (37 and 40).
        /// </summary>
        [System.Runtime.InteropServices.DispId(37)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint DownCloseColor
        {
            [System.Runtime.InteropServices.DispId(37)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.InteropServices.DispId(37)]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(32)]
        IValueList HighValues
        {
            [System.Runtime.InteropServices.DispId(32)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(33)]
        IValueList LowValues
        {
            [System.Runtime.InteropServices.DispId(33)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispId(34)]
        IValueList OpenValues
        {
            [System.Runtime.InteropServices.DispId(34)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// ShowCloseTick and ShowOpenTick are separate bool properties. Each tick is switched on or
        /// off independently.
        /// </summary>
        [System.Runtime.InteropServices.DispId(38)]
        bool ShowCloseTick
        {
            [System.Runtime.InteropServices.DispId(38)]
            get;
            [System.Runtime.InteropServices.DispId(38)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(39)]
        bool ShowOpenTick
        {
            [System.Runtime.InteropServices.DispId(39)]
            get;
            [System.Runtime.InteropServices.DispId(39)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispId(40)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        uint UpCloseColor
        {
            [System.Runtime.InteropServices.DispId(40)]
            [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            get;
            [System.Runtime.InteropServices.DispId(40)]
            [param: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Arguments are passed positionally in the order date, open, high, low, close, and
        /// swapping two doubles compiles without warning. For example, AddCandle(d, 10, 12, 9, 11)
        /// passes 10 as the open, 12 as the high, 9 as the low and 11 as the close. The int result
        /// comes straight from the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(42)]
        int AddCandle([System.Runtime.InteropServices.In()] double DateValue, [System.Runtime.InteropServices.In()] double OpenValue, [System.Runtime.InteropServices.In()] double HighValue, [System.Runtime.InteropServices.In()] double LowValue, [System.Runtime.InteropServices.In()] double CloseValue);
    }
}
