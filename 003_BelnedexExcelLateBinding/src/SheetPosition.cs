using System.Linq;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Sheet position from other sheet
    /// </summary>
    public enum SheetPosition
    {
        /// <summary>
        /// New sheet position is before the other sheet
        /// </summary>
        Before = 0,

        /// <summary>
        /// New sheet position is after the other sheet
        /// </summary>
        After = 1,
    }
}
