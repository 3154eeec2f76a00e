namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Tristate enumeration
    /// </summary>
    public enum XlTriState
    {
        /// <summary>
        /// true
        /// </summary>
        xlCTrue = 1,

        /// <summary>
        /// false
        /// </summary>
        xlFalse = 0,

        /// <summary>
        /// Mixed
        /// </summary>
        xlTriStateMixed = -2,

        /// <summary>
        /// Toggle
        /// </summary>
        xlTriStateToggle = -3,

        /// <summary>
        /// true
        /// </summary>
        xlTrue = -1,
    }
}
