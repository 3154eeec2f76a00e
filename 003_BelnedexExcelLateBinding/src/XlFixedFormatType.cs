using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// XlFixedFormatType
    /// </summary>
    public enum XlFixedFormatType
    {

        /// <summary>
        /// Type is PDF
        /// </summary>
        xlTypePDF = 0,

        /// <summary>
        /// Type is XPS
        /// </summary>
        xlTypeXPS = 1,
    }
}
