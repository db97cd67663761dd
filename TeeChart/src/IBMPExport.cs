/*
 * Declares a dual COM interface for bitmap export on top of IExportFormat. It adds Width, Height,
 * Colors and Monochrome settings, plus two ways to write the result out: to a file named by a BSTR
 * path, or as a returned value.
 */
using System;
using System.Runtime.InteropServices;

namespace TeeChart
{
    [ComImport]
    [Guid("235fb74f-f8ed-11d4-93c8-006008a7eed4")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
    public interface IBMPExport : IExportFormat
    {
        [DispId(11)]
        int Width
        {
            [DispId(11)]
            get;
            [DispId(11)]
            [param: In]
            set;
        }

        [DispId(12)]
        int Height
        {
            [DispId(12)]
            get;
            [DispId(12)]
            [param: In]
            set;
        }

        [DispId(13)]
        void SaveToFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// The stream comes back as a VARIANT marshaled to object, so callers must check its
        /// runtime type before using it.
        /// </summary>
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SaveToStream();

        [DispId(1)]
        EPixelFormat Colors
        {
            [DispId(1)]
            get;
            [DispId(1)]
            [param: In]
            set;
        }

        [DispId(2)]
        bool Monochrome
        {
            [DispId(2)]
            get;
            [DispId(2)]
            [param: In]
            set;
        }
    }
}
