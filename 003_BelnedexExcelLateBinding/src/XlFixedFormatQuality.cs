namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// XlFixedFormatQuality
    /// </summary>
    public enum XlFixedFormatQuality
    {

        /// <summary>
        /// Quality is standard
        /// </summary>
        xlQualityStandard = 0,

        /// <summary>
        /// Quality is minimum
        /// </summary>
        xlQualityMinimum = 1,
    }
}
