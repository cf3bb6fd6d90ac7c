Public Class Descargar

    Private Sub Descargar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader

    Private ListViewItem1 As System.Windows.Forms.ListViewItem

    ''' <summary>
    ''' Label2 holds the URL. Download blocks until the file is saved or fails, so the list is shown
    ''' first and already has its row when the headers are swapped.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        DownloadManager.Show()
        DownloadManager.Download(Label2.Text)

        If MainFormXD.IsEnglish = True Then
            DownloadManager.Text = "Downloads"
            ColumnHeader1 = New ColumnHeader
            ColumnHeader2 = New ColumnHeader
            ColumnHeader4 = New ColumnHeader

            ColumnHeader1.Text = "File Name"
            ColumnHeader1.Width = 124
            ColumnHeader2.Text = "Type"
            ColumnHeader2.Width = 56
            ColumnHeader4.Text = "Status"
            ColumnHeader4.Width = 212

            ' Swaps the headers in place (the designer's, or English ones from an earlier download)
            ' for English ones in the same order, so each row's name, type and status stay under
            ' matching columns.
            DownloadManager.ListView1.Columns.Clear()

            DownloadManager.ListView1.Columns.AddRange(New ColumnHeader() {ColumnHeader1, ColumnHeader2, ColumnHeader4})
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
