/*
 * Declares managed views of two dual COM dispatch interfaces for bar-like and box-like chart
 * series, so .NET code can read and set their properties and call their methods on a COM object.
 * No member has a managed body: every accessor and method is marked InternalCall, so the runtime
 * forwards each call through the COM wrapper. Early-bound calls use a vtable slot taken from
 * declaration order, and late-bound calls use the DispId through IDispatch. Reordering, adding or
 * removing members shifts the slots and misroutes early-bound calls. Each accessor repeats its
 * property's DispId, and sub-objects such as pens, brushes and pointers come back as COM interface
 * pointers.
 */
namespace TeeChart {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Dispatch interface ICustomBarSeries 
    ///</summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("B6C104CA-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ICustomBarSeries {
        
        /// <summary>
        ///Supports property MultiBar.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        EMultiBar MultiBar {
            // Getter for DispId 20. With no managed body, the read goes to the COM object and
            // returns the enum's underlying integer cast to EMultiBar. A number outside the
            // declared enum members can therefore still appear here.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // The setter shares DispId 20 with the getter, so late-bound callers reach the same
            // property. [In] marks the value as passed one way into the COM object, with nothing
            // copied back to the caller.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property AutoMarkPosition.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        bool AutoMarkPosition {
            // Reads DispId 21. A bool on a COM interface marshals by default as a two-byte
            // VARIANT_BOOL, where true is -1 and false is 0, and the wrapper converts it to a
            // managed bool.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Writing AutoMarkPosition sends the flag as a VARIANT_BOOL under the same DispId 21.
            // Whatever the component does with the flag happens on the COM side, not in managed
            // code.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property BarBrush.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        TeeChart.IBrush BarBrush {
            // Get-only: the brush comes back as a COM interface pointer wrapped in a managed
            // IBrush. Callers change fill settings on the returned object, because this interface
            // declares no way to assign a new brush.
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property BarPen.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        TeeChart.IPen BarPen {
            // Same pattern as BarBrush, under DispId 23. The outline pen object is read and then
            // edited in place, since no setter is declared.
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property BarStyle.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        EBarStyle BarStyle {
            // DispId 24 getter. The EBarStyle value arrives as its underlying integer, so a switch
            // over it should keep a default branch for values the enum does not name.
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setting BarStyle passes the enum's integer into the COM object through DispId 24. A
            // cast from any integer compiles, so only the COM side decides what an undeclared
            // value does.
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property BarWidthPercent.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        int BarWidthPercent {
            // Reads an int under DispId 25. The interface has no body and checks no range, so any
            // limits are applied by the COM implementation.
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Writes BarWidthPercent. Managed code does not reject an out-of-range int. A failing
            // HRESULT from the COM side surfaces as a managed exception thrown by the wrapper.
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property Dark3D.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        bool Dark3D {
            // Dark3D here uses DispId 26, while the box-series interface below declares a property
            // of the same name under DispId 2. Late-bound calls use each interface's own numbers,
            // so the two ids are not interchangeable.
            [System.Runtime.InteropServices.DispIdAttribute(26)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for DispId 26, which passes the flag in as a VARIANT_BOOL, so true arrives as
            // -1.
            [System.Runtime.InteropServices.DispIdAttribute(26)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property OffsetPercent.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        int OffsetPercent {
            // Reads OffsetPercent under DispId 27 as a plain int, with no managed conversion or
            // scaling between the COM value and the caller.
            [System.Runtime.InteropServices.DispIdAttribute(27)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Writes OffsetPercent. As with BarWidthPercent, no range is enforced on the managed
            // side, and a failing HRESULT becomes an exception.
            [System.Runtime.InteropServices.DispIdAttribute(27)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property SideMargins.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        bool SideMargins {
            // DispId 28 getter for SideMargins; the VARIANT_BOOL it returns is turned into a bool.
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for SideMargins under DispId 28, passed in only.
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property UseOrigin.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        bool UseOrigin {
            // UseOrigin is read under DispId 29. It and Origin below are separate properties, and
            // nothing in this interface ties a change to one with the other.
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for UseOrigin. Writing it does not touch Origin through this interface, so
            // callers set each one they need.
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property Origin.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        double Origin {
            // Origin travels as an 8-byte IEEE double, which is blittable, so the value crosses
            // the COM boundary bit for bit.
            [System.Runtime.InteropServices.DispIdAttribute(30)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Origin under DispId 30. The method declared next, GetOriginPos, has its
            // own DispId 31 and takes an index argument, whereas this property takes none.
            [System.Runtime.InteropServices.DispIdAttribute(30)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports method GetOriginPos.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetOriginPos([System.Runtime.InteropServices.In()] int SomeValueIndex);
        
        /// <summary>
        ///Supports property AutoBarSize.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        bool AutoBarSize {
            // AutoBarSize uses DispId 32 and is read as a VARIANT_BOOL. It is declared after
            // GetOriginPos, so its vtable slots follow that method's slot.
            [System.Runtime.InteropServices.DispIdAttribute(32)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // The getter and setter both map to DispId 32, but each takes its own vtable slot.
            // Adding or removing an accessor therefore shifts every slot after it.
            [System.Runtime.InteropServices.DispIdAttribute(32)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports method BarImageLoad.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BarImageLoad([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        ///Supports method BarImageClear.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BarImageClear();
        
        /// <summary>
        ///Supports property Gradient.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        TeeChart.IGradient Gradient {
            // Gradient is get-only with DispId 45, outside the 20–34 run used above. DispIds
            // matter only for late binding, so the gap does not change the vtable order, which
            // still follows declaration after BarImageClear.
            [System.Runtime.InteropServices.DispIdAttribute(45)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property StackGroup.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int StackGroup {
            // StackGroup reads under DispId 2, the lowest id in this interface, yet it is declared
            // near the end. Early-bound calls use its position and late-bound calls use the 2.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for StackGroup under DispId 2; a plain int is passed in.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property ConePercent.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        int ConePercent {
            // ConePercent carries DispId 111, the highest in this interface. The int is read
            // without managed conversion.
            [System.Runtime.InteropServices.DispIdAttribute(111)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Writes ConePercent. Any limit on the value is up to the COM object, and failures
            // surface as exceptions from the wrapper.
            [System.Runtime.InteropServices.DispIdAttribute(111)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }

    /// <summary>
    ///Dispatch interface ICustomBoxSeries 
    ///Supports: IPointSeries
    ///</summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("9DF3ED1F-13B7-4A7E-803E-D4BB0C7E5900")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface ICustomBoxSeries : IPointSeries {
        
        /// <summary>
        ///Supports property Pointer.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        TeeChart.IPointer Pointer {
            // ICustomBoxSeries extends IPointSeries. For a ComImport interface, the derived vtable
            // holds only the members it declares itself. DispIds restart at 1 because each
            // dispatch interface numbers its members independently. Pointer is get-only and
            // returns a COM IPointer that callers configure in place.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property Dark3D.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Dark3D {
            // Dark3D here is DispId 2, not the 26 used on the bar interface, and is marshalled as
            // a VARIANT_BOOL as usual.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Dark3D under DispId 2, passed one way into the COM object.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property ExtrOut.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        TeeChart.IPointer ExtrOut {
            // ExtrOut returns a pointer object by interface under DispId 13; ids 3 to 12 are not
            // used in this interface. With no setter, the object is changed in place and cannot be
            // swapped.
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property MedianPen.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        TeeChart.IPen MedianPen {
            // MedianPen is a get-only IPen under DispId 14. Edit the returned pen rather than
            // trying to replace it.
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property MildOut.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        TeeChart.IPointer MildOut {
            // MildOut follows the same get-only IPointer pattern as ExtrOut, but is read through
            // its own DispId 15.
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property Position.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        double Position {
            // Position is a double under DispId 16 and is marshalled directly as a blittable
            // 8-byte value.
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Position, under the same DispId 16 so late-bound writes reach the same
            // property.
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property WhiskerLength.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        double WhiskerLength {
            // WhiskerLength is a double under DispId 17. There is no managed validation, so a
            // negative or NaN value is passed through as is and its handling is left to the COM
            // object.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for WhiskerLength under DispId 17, one way into the COM object.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property WhiskerPen.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        TeeChart.IPen WhiskerPen {
            // WhiskerPen is a get-only IPen under DispId 18, returned as an interface pointer and
            // edited in place.
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property Box.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        TeeChart.IPointer Box {
            // Box is another get-only IPointer, under DispId 19. It is the fourth pointer-typed
            // property in this interface, after Pointer, ExtrOut and MildOut.
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Supports property UseCustomValues.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        bool UseCustomValues {
            // UseCustomValues is DispId 20. Median through AdjacentPoint3 below are each settable,
            // and this interface does not link their setters to this flag, so any interaction
            // happens inside the COM object.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for UseCustomValues; the flag is passed as a VARIANT_BOOL.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property Median.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        double Median {
            // Median is read as a double under DispId 21.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Median. The write goes straight to the COM object, with no managed check
            // against Quartile1 or Quartile3.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property Quartile1.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        double Quartile1 {
            // Quartile1 is read as a double under DispId 22.
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Quartile1. Nothing here orders it against Median or Quartile3, so a value
            // above them is still passed through.
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property Quartile3.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        double Quartile3 {
            // Quartile3 is read as a double under DispId 23.
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for Quartile3, under the same DispId 23, one way in.
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property InnerFence1.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        double InnerFence1 {
            // InnerFence1 is read as a double under DispId 24.
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for InnerFence1. As with the other statistics, no relation to the quartiles
            // is checked in managed code.
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property InnerFence3.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        double InnerFence3 {
            // InnerFence3 is read as a double under DispId 25.
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for InnerFence3 under DispId 25.
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property OuterFence1.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        double OuterFence1 {
            // OuterFence1 is read as a double under DispId 26.
            [System.Runtime.InteropServices.DispIdAttribute(26)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for OuterFence1. It is not compared with InnerFence1 before it is sent.
            [System.Runtime.InteropServices.DispIdAttribute(26)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property OuterFence3.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        double OuterFence3 {
            // OuterFence3 is read as a double under DispId 27.
            [System.Runtime.InteropServices.DispIdAttribute(27)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for OuterFence3 under DispId 27.
            [System.Runtime.InteropServices.DispIdAttribute(27)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property AdjacentPoint1.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        int AdjacentPoint1 {
            // AdjacentPoint1 is declared as an int, unlike the double-typed statistics before it,
            // so a fractional value cannot be stored through it.
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for AdjacentPoint1 under DispId 28; a plain int is passed in with no managed
            // range check.
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        ///Supports property AdjacentPoint3.
        ///</summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        int AdjacentPoint3 {
            // AdjacentPoint3 is read as an int under DispId 29, the last DispId in this interface.
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // Setter for AdjacentPoint3. As the final declared member, it occupies the last vtable
            // slot of ICustomBoxSeries.
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
}
