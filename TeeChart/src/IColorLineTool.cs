/*
 * Declares a COM-imported interface, extending ICustomToolAxis, through which managed code reads
 * and sets a tool's axis, pen, value, and drag and drawing flags, and hit-tests it with Clicked.
 * Each property or call is forwarded to the underlying COM object by the member's dispatch ID.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.InteropServices;
    
    
    [Guid("CDE865C4-6B25-4604-8813-F0A65E51F1C8")]
    [ComImport()]
    [TypeLibType(((short)(0x1040)))]
    public interface IColorLineTool : ICustomToolAxis
    {

        /// <summary>
        /// Axis crosses as a VARIANT (UnmanagedType.Struct) rather than as a typed interface. Its
        /// getter and setter share dispatch ID 13, as each accessor pair in this interface shares
        /// one ID.
        /// </summary>
        [DispId(13)]
        object Axis
        {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [DispId(13)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }

        /// <summary>
        /// Pen has no setter, so callers cannot replace the pen object itself. The getter returns
        /// it marshaled as a COM interface pointer.
        /// </summary>
        [DispId(3)]
        IPen Pen
        {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        double Value
        {
            [DispId(4)]
            get;
            [DispId(4)]
            [param: In()]
            set;
        }

        [DispId(1)]
        bool AllowDrag
        {
            [DispId(1)]
            get;
            [DispId(1)]
            [param: In()]
            set;
        }

        /// <summary>
        ///Call Clicked to determine whether the mouse is pointing at the tool.
        ///</summary>
        /// <param name="X">X value</param>
        /// <param name="Y">Y value</param>
        [DispId(2)]
        bool Clicked([In()] int X, [In()] int Y);

        [DispId(5)]
        bool DragRepaint
        {
            [DispId(5)]
            get;
            [DispId(5)]
            [param: In()]
            set;
        }

        [DispId(6)]
        bool NoLimitDrag
        {
            [DispId(6)]
            get;
            [DispId(6)]
            [param: In()]
            set;
        }

        [DispId(7)]
        bool DrawBehind
        {
            [DispId(7)]
            get;
            [DispId(7)]
            [param: In()]
            set;
        }

        [DispId(8)]
        bool Draw3D
        {
            [DispId(8)]
            get;
            [DispId(8)]
            [param: In()]
            set;
        }
    }
}
