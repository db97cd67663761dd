namespace TeeChart
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Members are matched to the component by DispId, not by position or name, so a renamed member
    /// keeps working only if its DispId stays the same.
    /// </summary>
    [Guid("BA3A0E2D-CCE7-4CF6-82D2-044B2A64EE59")]
    [ComImport()]
    [TypeLibType(((short)(0x1040)))]
    public interface IColorGridSeries : ICustom3DGridSeries
    {
        
        /// <summary>
        ///Adds new point using X, Y, Z and a label for X axis.
        ///</summary>
        /// <param name="AX">X value</param>
        /// <param name="AY">Y value</param>
        /// <param name="AZ">Z value</param>
        /// <param name="AXLabel">X descriptive label text</param>
        /// <param name="Value">New Y value colour</param>
        [DispId(14)]
        int AddXYZ([In()] double AX, [In()] double AY, [In()] double AZ, [In()] [MarshalAs(UnmanagedType.BStr)] string AXLabel, [In()] [ComAliasName("stdole.OLE_COLOR")] uint Value);
        
        /// <summary>
        ///Returns maximum Z value in the grid.
        ///</summary>
        [DispId(1)]
        double MaxZValue();
        
        /// <summary>
        ///Returns minimum Z value in the grid.
        ///</summary>
        [DispId(2)]
        double MinZValue();

        /// <summary>
        /// Exposed as a plain int with no range stated here, so any limits on it are enforced by
        /// the component, not by this interface.
        /// </summary>
        [DispId(9)]
        int TimesZOrder
        {
            [DispId(9)]
            get;
            [DispId(9)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Only a getter is exposed, so the list object itself cannot be replaced from .NET; change
        /// Z values through the returned list or the indexer.
        /// </summary>
        [DispId(13)]
        IValueList ZValues
        {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///Provides access to each Z value from the <see cref="ZValues"/> list.
        ///</summary>
        [DispId(5)]
        [IndexerName("ZValue")]
        double this[[In()] int Index]
        {
            // The compiled name of this indexer is ZValue because of IndexerName, which is the
            // name other .NET languages see; Index is passed through unchecked.
            [DispId(5)]
            get;
            [DispId(5)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Read-only, so brush and pen settings are changed on the returned object rather than by
        /// assigning a new one.
        /// </summary>
        [DispId(131)]
        IBrush Brush
        {
            [DispId(131)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(134)]
        IPen Pen
        {
            [DispId(134)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        ///Adds many points at one time from arrays of X, Y (colour)
        ///and Z values.
        ///</summary>
        /// <param name="XArray">Array or X axis values</param>
        /// <param name="YArray">Array of Y colour axis values</param>
        /// <param name="ZArray">Array of Z axis values</param>
        [DispId(135)]
        void AddArrayXYZ([In()] [MarshalAs(UnmanagedType.Struct)] object XArray, [In()] [MarshalAs(UnmanagedType.Struct)] object YArray, [In()] [MarshalAs(UnmanagedType.Struct)] object ZArray);
        
        /// <summary>
        ///Takes a Value and a Color and inserts both into
        ///one of the palette values lists.
        ///</summary>
        /// <param name="Value">Y palette value</param>
        /// <param name="Color">Corresponding colour</param>
        [DispId(17)]
        int AddPalette([In()] double Value, [In()] [ComAliasName("stdole.OLE_COLOR")] uint Color);

        /// <summary>
        /// OLE_COLOR values travel as uint; the same marshalling applies to EndColor and MidColor
        /// below.
        /// </summary>
        [DispId(10)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint StartColor
        {
            [DispId(10)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(10)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [DispId(4)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint EndColor
        {
            [DispId(4)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(4)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// PaletteSteps is a plain int with no range checked on the .NET side, so 0 or a negative
        /// value reaches the component unchanged.
        /// </summary>
        [DispId(8)]
        int PaletteSteps
        {
            [DispId(8)]
            get;
            [DispId(8)]
            [param: In()]
            set;
        }

        [DispId(12)]
        bool UsePalette
        {
            [DispId(12)]
            get;
            [DispId(12)]
            [param: In()]
            set;
        }

        [DispId(11)]
        bool UseColorRange
        {
            [DispId(11)]
            get;
            [DispId(11)]
            [param: In()]
            set;
        }
        
        /// <summary>
        ///Clears an existing Palette Color structure.
        ///</summary>
        [DispId(18)]
        void ClearPalette();
        
        /// <summary>
        ///Forces the Series to generate a default structure of Palette colors.
        ///</summary>
        /// <param name="NumSteps">Number of series color points to create</param>
        [DispId(19)]
        void CreateDefaultPalette([In()] int NumSteps);
        
        /// <summary>
        ///Gets a Color for particular palette's Y value.
        ///</summary>
        /// <param name="Y">Y value</param>
        [DispId(16)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint GetSurfacePaletteColor([In()] double Y);

        [DispId(33)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint MidColor
        {
            [DispId(33)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(33)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        ///Creates a Color Structure based on a colour range.
        ///</summary>
        [DispId(34)]
        void CreateRangePalette();

        /// <summary>
        /// Uses EPaletteStyle, so only values of that enum can be passed without a cast.
        /// </summary>
        [DispId(35)]
        EPaletteStyle PaletteStyle
        {
            [DispId(35)]
            get;
            [DispId(35)]
            [param: In()]
            set;
        }

        /// <summary>
        /// NumXValues and NumZValues set the grid dimensions, which GetXZValue indexes by column
        /// and row.
        /// </summary>
        [DispId(6)]
        int NumXValues
        {
            [DispId(6)]
            get;
            [DispId(6)]
            [param: In()]
            set;
        }

        [DispId(7)]
        int NumZValues
        {
            [DispId(7)]
            get;
            [DispId(7)]
            [param: In()]
            set;
        }
        
        /// <summary>
        ///It returns value of particular X and Z coordinates of the grid.
        ///</summary>
        /// <param name="X">index of X value column</param>
        /// <param name="Z">index of Z value</param>
        [DispId(15)]
        double GetXZValue([In()] int X, [In()] int Z);
        
        /// <summary>
        ///<para>When <b>IrregularGrid</b> mode is enabled, an irregular grid could be created.</para>
        ///<para>An irregular grid is a grid where not all Z rows have the same number of X columns.</para>
        ///</summary>
        [DispId(313)]
        bool IrregularGrid
        {
            // With IrregularGrid on, rows can hold different numbers of X columns, so a column
            // index valid for one row may not exist in another.
            [DispId(313)]
            get;
            [DispId(313)]
            [param: In()]
            set;
        }

        /// <summary>
        ///Returns maximum X value in the grid.
        ///</summary>
        [DispId(233)]
        double MaxXValue();

        /// <summary>
        ///Returns maximum Y value in the grid.
        ///</summary>
        [DispId(20)]
        double MaxYValue();

        /// <summary>
        ///Returns minimum Y value in the grid.
        ///</summary>
        [DispId(21)]
        double MinYValue();
    }
}
