/*
 * Declares a COM-imported interface for one contour level, which pairs an OLE_COLOR colour with an
 * UpToValue number. Both are read and written through dispatch IDs 1 and 2.
 */
namespace TeeChart
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    ///The IContourLevel object contains contour level properties.
    ///</summary>
    [Guid("0B304B42-253F-4221-8C87-8AD1FCA76C94")]
    [ComImport()]
    [TypeLibType(((short)(0x1040)))]
    public interface IContourLevel
    {

        /// <summary>
        /// The OLE_COLOR travels as a 32-bit unsigned integer, not as a System.Drawing.Color.
        /// </summary>
        [DispId(1)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint Color
        {
            [DispId(1)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(1)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [DispId(2)]
        double UpToValue
        {
            [DispId(2)]
            get;
            [DispId(2)]
            [param: In()]
            set;
        }
    }
}
