namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Horizontal alignment
    /// </summary>
    public enum XlHorizontalAlignment
    {
        /// <summary>
        /// Center.
        /// </summary>
        xlCenter = -4108,

        /// <summary>
        /// Left.
        /// </summary>
        xlLeft = -4131,

        /// <summary>
        /// Right.
        /// </summary>
        xlRight = -4152,

        /// <summary>
        /// Justify.
        /// </summary>
        xlJustify = -4130,

        /// <summary>
        /// Center across selection.
        /// </summary>
        xlCenterAcrossSelection = 7,

        /// <summary>
        /// Distributed.
        /// </summary>
        xlDistributed = -4117,
    }
}
