' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' a sheet's page setup, kept in memory. Values start at Excel's defaults (margins in points).
Public Class PageSetup
    Public Property LeftHeader As Object = ""
    Public Property CenterHeader As Object = ""
    Public Property RightHeader As Object = ""
    Public Property LeftFooter As Object = ""
    Public Property CenterFooter As Object = ""
    Public Property RightFooter As Object = ""
    Public Property LeftMargin As Object = 50.4R
    Public Property RightMargin As Object = 50.4R
    Public Property TopMargin As Object = 54.0R
    Public Property BottomMargin As Object = 54.0R
    Public Property HeaderMargin As Object = 21.6R
    Public Property FooterMargin As Object = 21.6R
    Public Property Zoom As Object = 100
    Public Property FitToPagesTall As Object = 1
    Public Property FitToPagesWide As Object = 1
    Public Property Orientation As Object = 1           ' xlPortrait
    Public Property PrintArea As Object = ""
    Public Property PrintTitleRows As Object = ""
    Public Property BlackAndWhite As Object = False
    Public Property PaperSize As Object = 9             ' xlPaperA4

    Friend Function Clone() As PageSetup
        Return DirectCast(MemberwiseClone(), PageSetup)
    End Function
End Class
