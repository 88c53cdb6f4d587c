''' <summary>
''' Fills the labels from shared application values when the form loads, and opens the link label's
''' own text through the shell when it is clicked.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblAppName.Text = MyAppName
        lblVersion.Text = MyAppVersion
        lblUpdateDate.Text = MyAppUpdateDate
        lblAuthor.Text = MyAppAuthor
        LinkLabel1.Text = "http://www.desk-calendar.example/"

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' The target is whatever text the label shows, so the text set at load also decides where
        ' the click goes.
        System.Diagnostics.Process.Start(LinkLabel1.Text)

    End Sub
End Class
