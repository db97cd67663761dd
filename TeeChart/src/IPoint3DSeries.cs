/*
 * Exposes an existing COM series interface with X, Y and Z values to .NET through a
 * runtime-callable wrapper, bound by its Guid because of ComImport. With no InterfaceType
 * attribute the binding defaults to dual: members fill vtable slots in declaration order, and each
 * DispId serves late-bound IDispatch calls. Reordering, inserting or removing members would
 * therefore send calls to the wrong COM methods.
 */
namespace TeeChart {
    using System;
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("B6C10507-FB89-11D4-93C9-006008A7EED4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IPoint3DSeries : ICustom3DSeries {
        
        /// <summary>
        /// The label is marshaled as a BSTR, and the last parameter, despite its name Value,
        /// carries an OLE_COLOR packed into a uint.
        /// </summary>
        [DispId(14)]
        int AddXYZ([In] double AX, [In] double AY, [In] double AZ, [In, MarshalAs(UnmanagedType.BStr)] string AXLabel, [In, ComAliasName("stdole.OLE_COLOR")] uint Value);
        
        [DispId(1)]
        double MaxZValue();
        
        [DispId(2)]
        double MinZValue();

        [DispId(9)]
        int TimesZOrder { [DispId(9)] get; [DispId(9)] [param: In] set; }
        
        [DispId(13)]
        IValueList ZValues { [return: MarshalAs(UnmanagedType.Interface)] [DispId(13)] get; }
        
        /// <summary>
        /// Indexer method for get_ZValue
        /// </summary>
        [System.Runtime.CompilerServices.IndexerName("ZValue")]
        [DispId(5)]
        double this[[In] int Index] { [DispId(5)] get; [DispId(5)] [param: In] set; }
        
        [DispId(131)]
        IBrush Brush { [return: MarshalAs(UnmanagedType.Interface)] [DispId(131)] get; }
        
        [DispId(134)]
        IPen Pen { [return: MarshalAs(UnmanagedType.Interface)] [DispId(134)] get; }
        
        /// <summary>
        /// Each object argument is marshaled as a VARIANT, so a managed array reaches COM as a
        /// SAFEARRAY wrapped in a VARIANT rather than as a raw pointer.
        /// </summary>
        [DispId(135)]
        void AddArrayXYZ([In, MarshalAs(UnmanagedType.Struct)] object XArray, [In, MarshalAs(UnmanagedType.Struct)] object YArray, [In, MarshalAs(UnmanagedType.Struct)] object ZArray);
        
        [DispId(101)]
        double DepthSize { [DispId(101)] get; [DispId(101)] [param: In] set; }
        
        [DispId(102)]
        IPointer Pointer { [return: MarshalAs(UnmanagedType.Interface)] [DispId(102)] get; }
        
        [DispId(4)]
        IPen LinePen { [return: MarshalAs(UnmanagedType.Interface)] [DispId(4)] get; }
    }
}
