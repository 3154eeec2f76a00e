namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Enumerates the border weights that can be used with cell borders, chart axes, tick marks, or picture borders.
    /// </summary>
    public enum XlBorderWeight
    {
        /// <summary>
        /// The weight is hairline.
        /// </summary>
        xlHairline = 1,

        /// <summary>
        /// The weight is thin.
        /// </summary>
        xlThin = 2,

        /// <summary>
        /// The weight is thick.
        /// </summary>
        xlThick = 4,

        /// <summary>
        /// The weight is medium.
        /// </summary>
        xlMedium = -4138,
    }
}
