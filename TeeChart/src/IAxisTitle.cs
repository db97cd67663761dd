/*
 * Declares the dual COM interface for an axis title. Angle, Caption and Visible can be read and
 * set, each under a single DispId shared by its getter and setter. Caption crosses as a BSTR, and
 * Font returns an ITeeFont interface with no setter.
 */
using System;
using System.Runtime.InteropServices;

namespace TeeChart
{
    [ComImport]
    [Guid("b6c10494-fb89-11d4-93c9-006008a7eed4")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
    public interface IAxisTitle
    {
        [DispId(1)]
        int Angle
        {
            [DispId(1)]
            get;
            [DispId(1)]
            [param: In]
            set;
        }

        [DispId(2)]
        string Caption
        {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(2)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(3)]
        ITeeFont Font
        {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        bool Visible
        {
            [DispId(4)]
            get;
            [DispId(4)]
            [param: In]
            set;
        }
    }
}
