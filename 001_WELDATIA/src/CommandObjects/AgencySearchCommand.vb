' A menu command that hands a fixed web address to the operating system shell when clicked. While
' the shell launches it, the main window shows a wait cursor. Any failure is reported in a message
' box. The command passes its owner collection and image to the base Command class and adds only
' its caption and click behavior.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms

Namespace CommandObjects
    ''' <summary>
    ''' コマンド[住宅性能評価・表示協会 ホームページ]を表します。
    ''' </summary>
    Public Class AgencySearchCommand
        Inherits Command

#Region " コンストラクタ "

        '===================================================================================
        ''' <summary>
        ''' 指定されたコマンドコレクションに、新しいコマンドオブジェクトを追加します。
        ''' </summary>
        ''' <param name="ownerCollection">コマンドの追加先となるコマンドコレクション</param>
        ''' <param name="image">コマンドに表示するイメージ</param>
        ''' <remarks>このコンストラクタは常に新しいインスタンスを生成します。</remarks>
        Public Sub New(ByVal ownerCollection As Commands, ByVal image As System.Drawing.Image)
            ' Both arguments go straight to the base constructor, and this class keeps no state of
            ' its own.
            MyBase.New(ownerCollection, image)
        End Sub

#End Region

#Region " パブリック プロパティ "

        '===================================================================================
        ''' <summary>
        ''' コマンドのテキストを取得します。
        ''' </summary>
        Public Overrides ReadOnly Property Text() As String
            Get
                ' The caption is a fixed literal returned on every call.
                Return "住宅性能評価・表示協会 ホームページ"
            End Get
        End Property

#End Region

#Region " パブリック メソッド "

        '===================================================================================
        ''' <summary>
        ''' [住宅性能評価・表示協会 ホームページ]を開きます。
        ''' </summary>
        Public Overrides Sub Click()
            ' Root.MainWindow may be Nothing, so each cursor change below is guarded.
            Dim parentForm As Form = Me.Root.MainWindow
            If parentForm IsNot Nothing Then parentForm.Cursor = Cursors.WaitCursor

            Dim homepage As String = "http://www.hyoukakyoukai.or.jp/"
            Try
                ' Process.Start returns once the shell has taken the address and does not wait for
                ' the page to load.
                System.Diagnostics.Process.Start(homepage)
            Catch ex As Exception
                ' The cursor is reset before the message box so the dialog does not appear under a
                ' wait cursor.
                If parentForm IsNot Nothing Then parentForm.Cursor = Cursors.Default
                ' The message holds the quoted address, a blank line, then the exception text.
                Dim message As String = "'" & homepage & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine & ex.Message
                MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            ' This reset runs on success and after a handled failure, where it repeats the earlier
            ' reset.
            If parentForm IsNot Nothing Then parentForm.Cursor = Cursors.Default
        End Sub

#End Region

    End Class
End Namespace
