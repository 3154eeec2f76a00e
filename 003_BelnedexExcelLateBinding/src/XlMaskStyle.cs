namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Specifies how cells are shaded.
    /// </summary>
    public enum XlMaskStyle
    {
        /// <summary>
        /// Automatic shading.
        /// </summary>
        xlPatternAutomatic = -4105,

        /// <summary>
        /// The cell has a checkerboard pattern.
        /// </summary>
        xlPatternChecker = 9,

        /// <summary>
        /// Criss-cross shading.
        /// </summary>
        xlPatternCrissCross = 16,

        /// <summary>
        /// The cell has dark diagonal lines running down.
        /// </summary>
        xlPatternDown = -4121,

        /// <summary>
        /// The cell has a 16% gray pattern.
        /// </summary>
        xlPatternGray16 = 17,

        /// <summary>
        /// The cell has a 25% gray pattern
        /// </summary>
        xlPatternGray25 = -4124,

        /// <summary>
        /// The cell has a 50% gray pattern
        /// </summary>
        xlPatternGray50 = -4125,

        /// <summary>
        /// The cell has a 75% gray pattern
        /// </summary>
        xlPatternGray75 = -4126,

        /// <summary>
        /// The cell has an 8% gray pattern.
        /// </summary>
        xlPatternGray8 = 18,

        /// <summary>
        /// The cell has a grid pattern.
        /// </summary>
        xlPatternGrid = 15,

        /// <summary>
        /// The cell has dark horizontal lines.
        /// </summary>
        xlPatternHorizontal = -4128,

        /// <summary>
        /// The cell has light diagonal lines running down.
        /// </summary>
        xlPatternLightDown = 13,

        /// <summary>
        /// The cell has light horizontal lines.
        /// </summary>
        xlPatternLightHorizontal = 11,

        /// <summary>
        /// The cell has light diagonal lines running up.
        /// </summary>
        xlPatternLightUp = 14,

        /// <summary>
        /// The cell has light vertical lines.
        /// </summary>
        xlPatternLightVertical = 12,

        /// <summary>
        /// The cell has a linear gradient interior fill.
        /// </summary>
        xlPatternLinearGradient = 4000,

        /// <summary>
        /// The cell has no interior fill.
        /// </summary>
        xlPatternNone = -4142,

        /// <summary>
        /// The cell has a rectangular gradient shading pattern.
        /// </summary>
        xlPatternRectangularGradient = 4001,

        /// <summary>
        /// The cell has a 75% dark moire pattern.
        /// </summary>
        xlPatternSemiGray75 = 10,

        /// <summary>
        /// The cell has a solid color.
        /// </summary>
        xlPatternSolid = 1,

        /// <summary>
        /// The cell has dark diagonal lines running up.
        /// </summary>
        xlPatternUp = -4162,

        /// <summary>
        /// The cell has dark vertical lines.
        /// </summary>
        xlPatternVertical = -4166,
    }
}
