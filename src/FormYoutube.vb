' Searches a YouTube GData feed, lists each returned video title in a tree whose node tag holds
' the video's flash URL, and plays a selected video by rewriting the text of a locally loaded HTML
' page. Load must run first: it loads the page and seeds swffile with the literal token that the
' first selection replaces. Each later selection replaces the previously inserted URL and then
' remembers the new one. The download menu item saves the chosen file path to the registry and
' hands the selected URL to Descargar.
Imports System.Xml
Imports System.Data.OleDb

Public Class FormYoutube

    ''' <summary>
    ''' Text currently embedded in the page that the next selection replaces; "swffile" after Load,
    ''' then the last HTML-encoded URL.
    ''' </summary>
    Private swffile As String
    Private whereToSave As String


    Public Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    Public Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean)


    ''' <summary>
    ''' Builds the feed URL from vtype, e.g. "search" with "cats dogs" gives
    ''' ".../videos?vq=cats+dogs&amp;start-index=1&amp;max-results=25", and "catsearch" with "Music
    ''' Rock" gives ".../videos/-/Music/Rock?start-index=1&amp;max-results=25"; any other vtype is
    ''' used as a standard feed name limited to today.
    ''' </summary>
    Private Sub GetYoutubeFeed(ByVal vsearch As String, ByVal vtype As String)


        Dim YReader As XmlTextReader = Nothing
        Try
            Dim vlfeed As String
            vlfeed = "http://gdata.youtube.com/feeds/api/"

            If vtype = "search" Then
                vlfeed &= "videos?vq=" & System.Net.WebUtility.UrlEncode(vsearch) & "&"
            ElseIf vtype = "catsearch" Then
                vlfeed &= "videos/-/" & vsearch.Replace(" ", "/") & "?"
            Else
                vlfeed &= "standardfeeds/" & vtype & "?time=today&"
            End If


            YReader = New XmlTextReader(vlfeed & "start-index=1&max-results=25")
            YReader.WhitespaceHandling = WhitespaceHandling.None
            YReader.DtdProcessing = DtdProcessing.Ignore

            Dim raiz, Titulo, Url As String

            ' Cleared before reading, so a feed that fails midway leaves only the nodes added
            ' before the error.
            TreeView1.Nodes.Clear()

            Titulo = "" : Url = ""

            Do While (YReader.Read())
                raiz = YReader.Name
                If raiz = "media:content" Then
                    ' Only flash content is kept; other media types leave Url unchanged.
                    If YReader.GetAttribute("type") = "application/x-shockwave-flash" Then Url = YReader.GetAttribute("url")
                ElseIf raiz = "media:title" Then
                    ' ReadString stops on the title's end tag, so the next Read reaches the element after it.
                    Titulo = YReader.ReadString

                End If


                ' A node is added as soon as both a title and a flash URL have been seen, in
                ' either order, then both reset so the next pair starts empty.
                If Titulo <> "" And Url <> "" Then
                    TreeView1.Nodes.Add(Titulo).Tag = Url
                    Titulo = ""
                    Url = ""

                End If

            Loop

            ' Sorts by node text, so results appear alphabetically rather than in feed order.
            TreeView1.Sort()



        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
        Finally
            ' Runs on success and on error, so the reader is closed either way.
            If YReader IsNot Nothing Then YReader.Close()
        End Try

    End Sub

    Private Sub FormYoutube_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only the English case sets texts; otherwise the designer texts stay.
        If MainFormXD.IsEnglish = True Then
            MenuItem2.Text = "Search Video"
            MenuItem6.Text = "Download this video"
            MenuItem3.Text = "Help"
            MenuItem5.Text = "Exit"
            MenuItem4.Text = "About"
            Label1.Text = "Search Video:"
            Button2.Text = "Search"
            Label3.Text = "Video Name: ?"
        Else
            'Leave Spanish Translate....
        End If

        Try
            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.IsWebBrowserContextMenuEnabled = False
            WebBrowser1.Navigate(Application.StartupPath & "\YT_flp.htm")
            ' Blocks until the template has loaded so its DocumentText is ready for the replace
            ' done on selection.
            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop
        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
        End Try

        swffile = "swffile"

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        MsgBox("WinWeb Youtube Videos Done By Sample Dev {www.sampledev.example}", MsgBoxStyle.Information, ":D")
    End Sub


    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyData = Keys.Enter Then


            GetYoutubeFeed(TextBox1.Text, "search")


            Try


                Me.Text = "WinWeb Youtube Videos --> Buscar: " & TextBox1.Text
            Catch ex As Exception
                MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub


    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' HtmlEncode keeps the URL valid inside the page, e.g. "v?a=1&b=2" is inserted as
            ' "v?a=1&amp;b=2".
            Dim videoUrl As String = System.Net.WebUtility.HtmlEncode(e.Node.Tag.ToString())
            ' Replaces every occurrence of the previously inserted value, so the page must still
            ' contain it.
            Dim DocText As String = WebBrowser1.DocumentText.Replace(swffile, videoUrl)
            ' Assigning DocumentText reloads the page with the new URL.
            WebBrowser1.DocumentText = DocText

            swffile = videoUrl
            If MainFormXD.IsEnglish = True Then
                Label3.Text = "Video Name: " & e.Node.Text
            Else
                Label3.Text = "Nombre del Video: " & e.Node.Text
            End If


        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        GetYoutubeFeed(TextBox1.Text, "search")
        Try
            Me.Text = "WinWeb Youtube Videos --> Buscar: " & TextBox1.Text
        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Try
            ' With no node selected this throws, and the Catch below shows the message; the raw
            ' tag is used here, without HTML encoding.
            Dim videoUrl As String = TreeView1.SelectedNode.Tag.ToString()
            Dim SaveFileDialog1 As New SaveFileDialog
            ' Cancelling the dialog exits before anything is stored or shown.
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            whereToSave = SaveFileDialog1.FileName
            ' DownloadManager.Download saves to the full file path kept in this value.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Calveno.M\WinWeb Browser", "GuardarDescargas", whereToSave)
            ' The URL reaches the download form through its label text, set before the form is
            ' shown.
            Descargar.Label2.Text = videoUrl
            Descargar.Show()
        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GetYoutubeFeed(TextBox1.Text, "search")
        Try
            Me.Text = "WinWeb Youtube Videos --> Buscar: " & TextBox1.Text
        Catch ex As Exception
            MsgBox("WinWeb Youtube Videos ERROR: " & ex.Message & vbCr, MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
