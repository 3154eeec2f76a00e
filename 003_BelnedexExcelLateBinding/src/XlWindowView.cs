namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Specifies the view showed in the specified window.
    /// </summary>
    public enum XlWindowView
    {
        /// <summary>
        /// Normal view
        /// </summary>
        xlNormalView = 1,

        /// <summary>
        /// Viewing page break information
        /// </summary>
        xlPageBreakPreview = 2,
    }
}
