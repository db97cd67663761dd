namespace TeeChart {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Early-bound view of a map series. Calls go through the dispatch IDs below, so each DispId
    /// must match the one the component publishes, or the call reaches the wrong member.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("33A0CF4E-AE1F-43DB-A3CF-B7F9905085C8")]
    public interface IMapSeries : TeeChart.ICustom3DPaletteSeries {
        
        /// <param name="AX">
        ///Double. The value of the X coordinate of the shape
        ///to be drawn.
        ///</param>
        /// <param name="AY">
        ///Double. The value of the Y coordinate of the shape
        ///to be drawn.
        ///</param>
        /// <param name="AXLabel">
        ///If we want to display a name when the Marks
        ///are visible, we write it in this parameter.
        ///</param>
        [DispId(14)]
        int AddXYZ(
                    [In()] double AX, 
                    [In()] double AY, 
                    [In()] double AZ, 
                    [In()] [MarshalAs(UnmanagedType.BStr)] string AXLabel, 
                    [In()] [ComAliasName("stdole.OLE_COLOR")] uint Value);

        /// <returns>
        ///Double. The maximum Z value.
        ///</returns>
        [DispId(1)]
        double MaxZValue();

        /// <returns>
        ///Double. The minimum Z value.
        ///</returns>
        [DispId(2)]
        double MinZValue();

        /// <summary>
        /// Integer setting stored on the series. The values it accepts are decided by the
        /// component.
        /// </summary>
        [DispId(9)]
        int TimesZOrder {
            [DispId(9)]
            get;
            [DispId(9)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Read-only list object. Z values are read or written through it or through the ZValue
        /// indexer.
        /// </summary>
        [DispId(13)]
        TeeChart.IValueList ZValues {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///Indexed array of Z Values.
        ///</summary>
        /// <param name="Index">
        ///Integer. An indexed property at Runtime, that tells which item of
        ///the List we want to point to.
        ///</param>
        [DispId(5)]
        [IndexerName("ZValue")]
        double this[
                    [In()] int Index] {
            // The getter and setter share one dispatch ID, so a change to the ID must be made on
            // both.
            [DispId(5)]
            get;
            [DispId(5)]
            [param: In()]
            set;
        }

        /// <summary>
        ///The Brush with the colors and styles.
        ///</summary>
        [DispId(131)]
        TeeChart.IBrush Brush {
            // Returns the series brush as an interface. It is changed through its own members,
            // since the property has no setter.
            [DispId(131)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///The Pen with the colors and styles.
        ///</summary>
        [DispId(134)]
        TeeChart.IPen Pen {
            [DispId(134)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///Collection of Shapes inside a series.
        ///</summary>
        [DispId(3)]
        TeeChart.IMapPolygonList Shapes {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///Method. This procedure accepts Three Arrays and adds the
        ///X, Y and Z values they hold.
        /// </summary>
        [DispId(135)]
        void AddArrayXYZ([In()] [MarshalAs(UnmanagedType.Struct)] object XArray, [In()] [MarshalAs(UnmanagedType.Struct)] object YArray, [In()] [MarshalAs(UnmanagedType.Struct)] object ZArray);
        
        /// <param name="Value">
        ///The Y Value that is to be color shaded.
        ///</param>
        /// <param name="Color">
        ///The color to be used for the value.
        ///</param>
        [DispId(17)]
        int AddPalette([In()] double Value, [In()] [ComAliasName("stdole.OLE_COLOR")] uint Color);

        /// <summary>
        ///Property. Sets what the color will be when 
        ///the MapSeries.PaletteStyle:=psRange
        ///</summary>
        [DispId(10)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint StartColor {
            // OLE_COLOR travels as a 32-bit unsigned value. The alias only marks how it is typed
            // in the type library.
            [DispId(10)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(10)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        ///Property. Sets what the color will be when 
        ///the MapSeries.PaletteStyle:=psRange
        ///</summary>
        [DispId(4)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint EndColor {
            [DispId(4)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(4)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Integer count of palette steps, paired with CreateDefaultPalette, which takes a step
        /// count of its own.
        /// </summary>
        [DispId(8)]
        int PaletteSteps {
            [DispId(8)]
            get;
            [DispId(8)]
            [param: In()]
            set;
        }

        /// <summary>
        ///Property. Set to True if the Palette should be used.
        ///</summary>
        [DispId(12)]
        bool UsePalette {
            [DispId(12)]
            get;
            [DispId(12)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Boolean switch for the colour range given by StartColor, MidColor and EndColor.
        /// </summary>
        [DispId(11)]
        bool UseColorRange {
            [DispId(11)]
            get;
            [DispId(11)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Takes no arguments and returns nothing. Entries added with AddPalette are its
        /// counterpart.
        /// </summary>
        [DispId(18)]
        void ClearPalette();

        /// <param name="NumSteps">
        ///Sets how many gradations we want to use out of the
        ///MinZValue and the MaxZValue.
        ///</param>
        [DispId(19)]
        void CreateDefaultPalette([In()] int NumSteps);

        /// <param name="Y">
        ///The value whose palette color is returned.
        ///</param>
        [DispId(16)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([In()] double Y);

        /// <summary>
        ///Color property used if the MapSeries.PaletteStyle:=psRange.
        /// </summary>
        [DispId(33)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint MidColor {
            // Part of the three-colour range that CreateRangePalette builds, so set it before
            // calling that method.
            [DispId(33)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(33)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        ///Procedure. Creates a palette ranging over StartColor, MidColor
        ///and EndColor.
        /// </summary>
        [DispId(34)]
        void CreateRangePalette();

        /// <summary>
        ///Property. Sets the style of the palette.
        ///</summary>
        [DispId(35)]
        EPaletteStyle PaletteStyle {
            // Typed as the EPaletteStyle enumeration, so only that enumeration's values can be
            // passed from .NET.
            [DispId(35)]
            get;
            [DispId(35)]
            [param: In()]
            set;
        }
    }
    
    /// <summary>
    ///Collection of shapes.
    ///Shapes is an indexed property. Shapes[x] gives access to
    ///the "x" number of shape in the TMapSeries.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("AC690AD9-0730-11D5-93E3-006008A7EED4")]
    public interface IMapPolygonList {
        
        /// <summary>
        ///Adds a shape to the collection of Shapes.
        ///
        ///Returns the index of the shape added.
        /// </summary>
        [DispId(1)]
        int Add();

        /// <summary>
        /// IndexerName makes the indexer show up as Polygon to languages without C# indexer syntax.
        /// Indexes are whatever the component accepts, starting from the values Add returns.
        /// </summary>
        [IndexerName("Polygon")]
        [DispId(2)]
        TeeChart.IMapPolygon this[
                                  [In()] int Index] {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
    
    /// <summary>
    /// A single shape of a map series, built point by point with AddXY.
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    [Guid("AC690ADB-0730-11D5-93E3-006008A7EED4")]
    public interface IMapPolygon {
        
        /// <summary>
        ///Used to store the brush attributes for shading the area
        ///of the shape to be shaded
        ///</summary>
        [DispId(1)]
        TeeChart.IBrush Brush {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Colour as a 32-bit OLE_COLOR value.
        /// </summary>
        [DispId(2)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color {
            [DispId(2)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(2)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Read-only reference to the shape's gradient object.
        /// </summary>
        [DispId(3)]
        TeeChart.IGradient Gradient {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///A boolean property. Controls where the polygon takes its Brush
        ///attributes from.
        ///</summary>
        [DispId(5)]
        bool ParentBrush {
            [DispId(5)]
            get;
            [DispId(5)]
            [param: In()]
            set;
        }

        /// <summary>
        ///A boolean property. Controls where the polygon takes its Pen
        ///attributes from.
        /// </summary>
        [DispId(6)]
        bool ParentPen {
            [DispId(6)]
            get;
            [DispId(6)]
            [param: In()]
            set;
        }

        /// <summary>
        ///Used to store the Pen attributes if the ParentPen is set to false.
        ///</summary>
        [DispId(7)]
        TeeChart.IPen Pen {
            [DispId(7)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Strings are marshalled as BSTR in both directions.
        /// </summary>
        [DispId(8)]
        string Text {
            [DispId(8)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(8)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Z value of this shape, held as a double.
        /// </summary>
        [DispId(9)]
        double Z {
            [DispId(9)]
            get;
            [DispId(9)]
            [param: In()]
            set;
        }

        /// <param name="X">
        ///The X axis value.
        ///</param>
        /// <param name="Y">
        ///The Y axis value. Commonly used to supply coordinates to the shape
        ///</param>
        [DispId(4)]
        int AddXY([In()] double X, [In()] double Y);
    }
}
