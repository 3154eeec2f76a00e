namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Vertical alignment
    /// </summary>
    public enum XlVerticalAlignment
    {
        /// <summary>
        /// Bottom.
        /// </summary>
        xlBottom = -4107,

        /// <summary>
        /// Center.
        /// </summary>
        xlCenter = -4108,

        /// <summary>
        /// Top.
        /// </summary>
        xlTop = -4160,

        /// <summary>
        /// Justify.
        /// </summary>
        xlJustify = -4130,

        /// <summary>
        /// Distributed.
        /// </summary>
        xlDistributed = -4117,
    }
}
