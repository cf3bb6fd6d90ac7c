' Downloads a URL synchronously to the path stored in the current user's registry value
' GuardarDescargas. Each attempt, success or failure, is logged as a ListView1 row holding the
' URL, a type from its last four characters, and a status in English or Spanish depending on
' MainFormXD.IsEnglish.
Imports Microsoft.Win32

Public Class DownloadManager


    Public Sub Download(ByVal URL As String)
        Try
            Dim WC As New System.Net.WebClient

            ' When the value is missing, GetValue yields "", DownloadFile throws, and the Catch
            ' logs an error row.
            WC.DownloadFile(New Uri(URL), CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Calveno.M\WinWeb Browser", "GuardarDescargas", "")))

            Dim ListViewItem1 As System.Windows.Forms.ListViewItem

            If MainFormXD.IsEnglish = True Then
                ListViewItem1 = New System.Windows.Forms.ListViewItem(New String() {URL, URL.Substring(URL.Length - 4).Replace("/", ""), "Downloaded Sucefull."}, -1)
            Else
                ListViewItem1 = New System.Windows.Forms.ListViewItem(New String() {URL, URL.Substring(URL.Length - 4).Replace("/", ""), "Descargado correctamente."}, -1)
            End If

            Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})

        Catch exc As Exception

            Dim ListViewItem1 As System.Windows.Forms.ListViewItem
            If MainFormXD.IsEnglish = True Then
                ' A URL shorter than four characters makes Substring throw here as well, and that
                ' exception leaves Download.
                ListViewItem1 = New System.Windows.Forms.ListViewItem(New String() {URL, URL.Substring(URL.Length - 4).Replace("/", ""), "Error while downloading! ERROR: " + exc.Message + " Could be the link does not exits!"}, -1)
            Else
                ListViewItem1 = New System.Windows.Forms.ListViewItem(New String() {URL, URL.Substring(URL.Length - 4).Replace("/", ""), "Error al descargar. ERROR: " + exc.Message + " Posiblemente no existe el link."}, -1)
            End If

            Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})

        End Try

    End Sub


    Private Sub DownloadManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub
End Class
