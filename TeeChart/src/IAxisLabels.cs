/*
 * Declares a dual COM interface through which .NET code reads and sets the labelling options of a
 * chart axis. The object itself is implemented in COM and reached through this interface. Each
 * read-write property puts its getter and setter under one DispId, so late-bound callers read and
 * write by the same number. Early-bound calls go through vtable slots in the order the members are
 * declared. Strings cross as BSTRs, and Font hands back an interface pointer.
 */
using System;
using System.Runtime.InteropServices;

namespace TeeChart
{
    /// <summary>
    /// The Guid is the IID used to cast a COM object to this interface. Because the interface is
    /// dual, the member order here must match the COM vtable; reordering members sends early-bound
    /// calls to the wrong slot.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
    [Guid("b6c10493-fb89-11d4-93c9-006008a7eed4")]
    public interface IAxisLabels
    {
        [DispId(12)]
        int Angle
        {
            [DispId(12)]
            get;
            [DispId(12)]
            [param: In]
            set;
        }

        [DispId(11)]
        bool Visible
        {
            [DispId(11)]
            get;
            [DispId(11)]
            [param: In]
            set;
        }

        /// <summary>
        /// DateTimeFormat and ValueFormat marshal as BSTR in both directions. On get, the runtime
        /// copies the returned BSTR into a managed string and frees it.
        /// </summary>
        [DispId(6)]
        string DateTimeFormat
        {
            [DispId(6)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(6)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Font has no setter, so the font can only be changed through members of the returned
        /// ITeeFont.
        /// </summary>
        [DispId(13)]
        ITeeFont Font
        {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// DispIds do not follow declaration order (36, 27, 35, 33 here), so late binding depends
        /// on these exact numbers, not on position.
        /// </summary>
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FormattedValue([In] double SomeValue);

        [DispId(27)]
        int GetPos();

        [DispId(35)]
        int Height([In] double SomeValue);

        [DispId(33)]
        int MaxWidth();

        [DispId(14)]
        bool OnAxis
        {
            [DispId(14)]
            get;
            [DispId(14)]
            [param: In]
            set;
        }

        [DispId(23)]
        bool RoundFirstLabel
        {
            [DispId(23)]
            get;
            [DispId(23)]
            [param: In]
            set;
        }

        [DispId(15)]
        int Separation
        {
            [DispId(15)]
            get;
            [DispId(15)]
            [param: In]
            set;
        }

        [DispId(16)]
        int Size
        {
            [DispId(16)]
            get;
            [DispId(16)]
            [param: In]
            set;
        }

        [DispId(17)]
        EAxisLabelStyle Style
        {
            [DispId(17)]
            get;
            [DispId(17)]
            [param: In]
            set;
        }

        [DispId(5)]
        string ValueFormat
        {
            [DispId(5)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(5)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(34)]
        int Width([In] double SomeValue);

        [DispId(1)]
        bool Multiline
        {
            [DispId(1)]
            get;
            [DispId(1)]
            [param: In]
            set;
        }

        /// <summary>
        /// St is an in/out BSTR: the current text goes in, and whatever string the callee leaves in
        /// it is copied back into the caller's variable. Separator only goes in.
        /// </summary>
        [DispId(2)]
        void TeeSplitInLines([In, Out, MarshalAs(UnmanagedType.BStr)] ref string St, [In, MarshalAs(UnmanagedType.BStr)] string Separator);

        [DispId(3)]
        bool Exponent
        {
            [DispId(3)]
            get;
            [DispId(3)]
            [param: In]
            set;
        }

        [DispId(4)]
        EAxisLabelAlign Align
        {
            [DispId(4)]
            get;
            [DispId(4)]
            [param: In]
            set;
        }
    }
}
