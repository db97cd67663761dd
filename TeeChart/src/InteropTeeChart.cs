/*
 * Declares three COM interfaces through which managed code drives chart-series objects that live
 * in a COM server. The interfaces form one chain: ICustom3DGridSeries extends
 * ICustom3DPaletteSeries, which extends ICustom3DSeries. A ComImport interface's vtable holds only
 * the members declared on that interface, in declaration order. For that reason each derived
 * interface first repeats every inherited member in the same order and with the same DispIds, and
 * only then lists its own members. The GUID and DispId values must match the COM server's type
 * library, because casts query by GUID and late-bound calls look up members by DispId.
 */
namespace TeeChart {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Casting a COM object to this interface makes the runtime query it for this GUID, so a
    /// mismatch makes the cast fail. FDual with FDispatchable lets callers bind either through the
    /// vtable, which depends on slot order, or through IDispatch, which depends on the DispIds.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("B6C10503-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibTypeAttribute(((short)(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)))]
    public interface ICustom3DGridSeries : ICustom3DPaletteSeries {
        
        /// <summary>
        /// This starts the copy of the ICustom3DSeries members that fills the first custom slots.
        /// The label is marshaled as a BSTR. The colour travels as a 32-bit OLE_COLOR, which is why
        /// it is declared uint and not a managed color type.
        /// </summary>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddXYZ([InAttribute()] double AX, [InAttribute()] double AY, [InAttribute()] double AZ, [InAttribute()] [MarshalAs(UnmanagedType.BStr)] string AXLabel, [InAttribute()] [ComAliasNameAttribute("stdole.OLE_COLOR")] uint Value);
        
        /// <summary>
        /// InternalCall with ComImport means there is no managed body. The runtime sends the call
        /// through its COM interop stub to the native object.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MaxZValue();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MinZValue();
        
        /// <summary>
        /// The getter and setter share DispId 9. IDispatch tells them apart by the property-get or
        /// property-put invoke flag, not by separate ids.
        /// </summary>
        [DispIdAttribute(9)]
        int TimesZOrder { [DispIdAttribute(9)] get; [DispIdAttribute(9)] [param: InAttribute()] set; }
        
        [DispIdAttribute(13)]
        IValueList ZValues { [DispIdAttribute(13)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// IndexerName gives the indexer the metadata name ZValue. Late-bound callers see it as a
        /// parameterized property ZValue with DispId 5, while C# callers still write series[index].
        /// </summary>
        [IndexerNameAttribute("ZValue")]
        [DispIdAttribute(5)]
        double this[[InAttribute()] int Index] { [DispIdAttribute(5)] get; [DispIdAttribute(5)] [param: InAttribute()] set; }
        
        [DispIdAttribute(131)]
        IBrush Brush { [DispIdAttribute(131)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper. Reading this
        /// property again may therefore hand back a wrapper over the same native object.
        /// </summary>
        [DispIdAttribute(134)]
        IPen Pen { [DispIdAttribute(134)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// Each argument is marshaled as a VARIANT, so the parameters are typed object rather than
        /// double[]. A managed array passed here is carried inside the VARIANT.
        /// </summary>
        [DispIdAttribute(135)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void AddArrayXYZ([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object XArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object YArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object ZArray);
        
        /// <summary>
        /// From this member through PaletteStyle, the members copy ICustom3DPaletteSeries's own
        /// section, in its order.
        /// </summary>
        [DispIdAttribute(17)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddPalette([InAttribute()] double Value, [InAttribute()] [ComAliasNameAttribute("stdole.OLE_COLOR")] uint Color);
        
        [DispIdAttribute(10)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint StartColor { [DispIdAttribute(10)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(10)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(4)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint EndColor { [DispIdAttribute(4)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(4)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(8)]
        int PaletteSteps { [DispIdAttribute(8)] get; [DispIdAttribute(8)] [param: InAttribute()] set; }
        
        [DispIdAttribute(12)]
        bool UsePalette { [DispIdAttribute(12)] get; [DispIdAttribute(12)] [param: InAttribute()] set; }
        
        [DispIdAttribute(11)]
        bool UseColorRange { [DispIdAttribute(11)] get; [DispIdAttribute(11)] [param: InAttribute()] set; }
        
        [DispIdAttribute(18)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ClearPalette();
        
        [DispIdAttribute(19)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void CreateDefaultPalette([InAttribute()] int NumSteps);
        
        [DispIdAttribute(16)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([InAttribute()] double Y);
        
        /// <summary>
        /// MidColor uses DispId 33, and the palette ids are not consecutive with the earlier ones.
        /// DispIds only need to be unique and match the server, while slot order comes purely from
        /// declaration order.
        /// </summary>
        [DispIdAttribute(33)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint MidColor { [DispIdAttribute(33)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(33)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(34)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void CreateRangePalette();
        
        [DispIdAttribute(35)]
        EPaletteStyle PaletteStyle { [DispIdAttribute(35)] get; [DispIdAttribute(35)] [param: InAttribute()] set; }
        
        /// <summary>
        /// The members from here to the end belong to the grid interface alone. They sit after
        /// every inherited slot, so new members have to be appended below IrregularGrid, never
        /// inserted above it, or existing vtable calls would land on the wrong method.
        /// </summary>
        [DispIdAttribute(6)]
        int NumXValues { [DispIdAttribute(6)] get; [DispIdAttribute(6)] [param: InAttribute()] set; }
        
        [DispIdAttribute(7)]
        int NumZValues { [DispIdAttribute(7)] get; [DispIdAttribute(7)] [param: InAttribute()] set; }
        
        /// <summary>
        /// The two int arguments are passed by value as indices. What the call does with indices
        /// out of range is decided by the COM server.
        /// </summary>
        [DispIdAttribute(15)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double GetXZValue([InAttribute()] int X, [InAttribute()] int Z);
        
        [DispIdAttribute(313)]
        bool IrregularGrid { [DispIdAttribute(313)] get; [DispIdAttribute(313)] [param: InAttribute()] set; }
    }
    
    /// <summary>
    /// This is the middle interface of the chain. It has its own GUID, so an object can be queried
    /// for palette support without also being queried for grid support.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("B6C10502-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibTypeAttribute(((short)(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)))]
    public interface ICustom3DPaletteSeries : ICustom3DSeries {
        
        /// <summary>
        /// These repeated ICustom3DSeries members make up this interface's vtable prefix. They must
        /// stay identical in order and signature to the root interface.
        /// </summary>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddXYZ([InAttribute()] double AX, [InAttribute()] double AY, [InAttribute()] double AZ, [InAttribute()] [MarshalAs(UnmanagedType.BStr)] string AXLabel, [InAttribute()] [ComAliasNameAttribute("stdole.OLE_COLOR")] uint Value);
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MaxZValue();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MinZValue();
        
        [DispIdAttribute(9)]
        int TimesZOrder { [DispIdAttribute(9)] get; [DispIdAttribute(9)] [param: InAttribute()] set; }
        
        [DispIdAttribute(13)]
        IValueList ZValues { [DispIdAttribute(13)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [IndexerNameAttribute("ZValue")]
        [DispIdAttribute(5)]
        double this[[InAttribute()] int Index] { [DispIdAttribute(5)] get; [DispIdAttribute(5)] [param: InAttribute()] set; }
        
        [DispIdAttribute(131)]
        IBrush Brush { [DispIdAttribute(131)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispIdAttribute(134)]
        IPen Pen { [DispIdAttribute(134)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispIdAttribute(135)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void AddArrayXYZ([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object XArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object YArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object ZArray);
        
        /// <summary>
        /// AddPalette is the first member this interface adds over ICustom3DSeries. From this point
        /// on, ICustom3DGridSeries must list these same members in the same order.
        /// </summary>
        [DispIdAttribute(17)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddPalette([InAttribute()] double Value, [InAttribute()] [ComAliasNameAttribute("stdole.OLE_COLOR")] uint Color);
        
        [DispIdAttribute(10)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint StartColor { [DispIdAttribute(10)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(10)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(4)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint EndColor { [DispIdAttribute(4)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(4)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(8)]
        int PaletteSteps { [DispIdAttribute(8)] get; [DispIdAttribute(8)] [param: InAttribute()] set; }
        
        [DispIdAttribute(12)]
        bool UsePalette { [DispIdAttribute(12)] get; [DispIdAttribute(12)] [param: InAttribute()] set; }
        
        [DispIdAttribute(11)]
        bool UseColorRange { [DispIdAttribute(11)] get; [DispIdAttribute(11)] [param: InAttribute()] set; }
        
        [DispIdAttribute(18)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ClearPalette();
        
        [DispIdAttribute(19)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void CreateDefaultPalette([InAttribute()] int NumSteps);
        
        [DispIdAttribute(16)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([InAttribute()] double Y);
        
        [DispIdAttribute(33)]
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint MidColor { [DispIdAttribute(33)] [return: ComAliasNameAttribute("stdole.OLE_COLOR")] get; [DispIdAttribute(33)] [param: InAttribute()] [param: ComAliasNameAttribute("stdole.OLE_COLOR")] set; }
        
        [DispIdAttribute(34)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void CreateRangePalette();
        
        /// <summary>
        /// PaletteStyle is the last palette slot. ICustom3DGridSeries depends on that position for
        /// its own added members.
        /// </summary>
        [DispIdAttribute(35)]
        EPaletteStyle PaletteStyle { [DispIdAttribute(35)] get; [DispIdAttribute(35)] [param: InAttribute()] set; }
    }
    
    /// <summary>
    /// This is the root of the chain and declares no base interface. Under the default dual
    /// interface type, the IUnknown and IDispatch slots come first and the members below follow
    /// them.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("B6C104DE-FB89-11D4-93C9-006008A7EED4")]
    [TypeLibTypeAttribute(((short)(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)))]
    public interface ICustom3DSeries {
        
        /// <summary>
        /// AddXYZ holds the first custom vtable slot that both derived interfaces copy.
        /// </summary>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddXYZ([InAttribute()] double AX, [InAttribute()] double AY, [InAttribute()] double AZ, [InAttribute()] [MarshalAs(UnmanagedType.BStr)] string AXLabel, [InAttribute()] [ComAliasNameAttribute("stdole.OLE_COLOR")] uint Value);
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MaxZValue();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        double MinZValue();
        
        [DispIdAttribute(9)]
        int TimesZOrder { [DispIdAttribute(9)] get; [DispIdAttribute(9)] [param: InAttribute()] set; }
        
        /// <summary>
        /// ZValues only has a getter, so the returned IValueList object is the way to work with the
        /// Z values as a list. The indexer below reaches single entries by position.
        /// </summary>
        [DispIdAttribute(13)]
        IValueList ZValues { [DispIdAttribute(13)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [IndexerNameAttribute("ZValue")]
        [DispIdAttribute(5)]
        double this[[InAttribute()] int Index] { [DispIdAttribute(5)] get; [DispIdAttribute(5)] [param: InAttribute()] set; }
        
        [DispIdAttribute(131)]
        IBrush Brush { [DispIdAttribute(131)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispIdAttribute(134)]
        IPen Pen { [DispIdAttribute(134)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// AddArrayXYZ is the final root slot. Any change to this list must be repeated, in the
        /// same position, in both derived interfaces above.
        /// </summary>
        [DispIdAttribute(135)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void AddArrayXYZ([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object XArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object YArray, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object ZArray);
    }
}
