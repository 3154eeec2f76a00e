using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Line style
    /// </summary>
    public enum XlLineStyle
    {
        /// <summary>
        /// Continuous line
        /// </summary>
        xlContinuous = 1,

        /// <summary>
        /// Dash-dot line
        /// </summary>
        xlDashDot = 4,

        /// <summary>
        /// Dash-dot-dot line
        /// </summary>
        xlDashDotDot = 5,

        /// <summary>
        /// Slanted dash line
        /// </summary>
        xlSlantDashDot = 13,

        /// <summary>
        /// Dash line
        /// </summary>
        xlDash = -4115,

        /// <summary>
        /// Dot line
        /// </summary>
        xlDot = -4118,

        /// <summary>
        /// Double line
        /// </summary>
        xlDouble = -4119,

        /// <summary>
        /// No line
        /// </summary>
        xlLineStyleNone = -4142,
    }
}
