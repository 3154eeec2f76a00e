' Shows the about box: after base and designer setup it sets the splash image, centres it at the
' top and shows the product version.
Imports WELDATIA
Namespace Global.DialogObjects
Public Class AboutDialog
    Inherits DialogObjects.DialogBase

    Public Sub New(ByVal root As Root)
        MyBase.New(root)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        ' InitializeComponent() 呼び出しの前にコードを追加しないでください。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.InitializeForm()

        Me._mainImagePictureBox.Image = My.Resources.BELS申請ツールスプラッシュ画像
        ' Integer division centres the picture: a client width of 400 and a picture width of 300
        ' put it at x 50.
        Me._mainImagePictureBox.Location = New System.Drawing.Point((Me.ClientSize.Width - Me._mainImagePictureBox.Width) \ 2, 0)
        Me._versionLabel.Text = "Version : " & System.Windows.Forms.Application.ProductVersion.ToString()
        Me._versionLabel.Visible = True
    End Sub
End Class
End Namespace
