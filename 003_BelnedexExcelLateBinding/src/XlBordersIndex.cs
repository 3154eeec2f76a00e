namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Borders index
    /// </summary>
    public enum XlBordersIndex
    {
        /// <summary>
        /// Down diagonal border
        /// </summary>
        xlDiagonalDown = 5,

        /// <summary>
        /// Up diagonal border
        /// </summary>
        xlDiagonalUp = 6,

        /// <summary>
        /// Left edge border
        /// </summary>
        xlEdgeLeft = 7,

        /// <summary>
        /// Top edge border
        /// </summary>
        xlEdgeTop = 8,

        /// <summary>
        /// Bottom edge border
        /// </summary>
        xlEdgeBottom = 9,

        /// <summary>
        /// Right edge border
        /// </summary>
        xlEdgeRight = 10,

        /// <summary>
        /// Vertical inside border
        /// </summary>
        xlInsideVertical = 11,

        /// <summary>
        /// Horizontal inside border
        /// </summary>
        xlInsideHorizontal = 12,
    }
}
