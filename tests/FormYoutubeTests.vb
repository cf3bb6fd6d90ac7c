Imports Microsoft.Win32

Public Class FormYoutubeTests

    ''' <summary>
    ''' These are the media:content URLs that the feed builds for the first two nodes of a "rock"
    ''' search. When such a URL is requested, the server drops the query and finds the video by host
    ''' and path alone.
    ''' </summary>
    Private Const Rock1 As String = "http://www.youtube.com/v/rk8aQx2LmPo?f=videos&app=youtube_gdata"
    Private Const Rock2 As String = "http://www.youtube.com/v/Jv5hYd9KuAr?f=videos&app=youtube_gdata"
    ''' <summary>
    ''' The program keeps the download target under value GuardarDescargas at this key. It lives in
    ''' the user's registry, so it persists across tests and runs.
    ''' </summary>
    Private Const SaveKey As String = "HKEY_CURRENT_USER\Software\Calveno.M\WinWeb Browser"

    Private Shared Function Open(ByVal english As Boolean) As FormYoutube
        ' The language is set before the form is built, because the first test expects different
        ' menu texts for each value.
        MainFormXD.IsEnglish = english
        ' Sets WebRequest.DefaultWebProxy to the shared server, so the form's searches read
        ' catalogue.txt.
        StandIn.Use()
        ' Application.StartupPath is the test host's folder: the player page goes there as beside WinWeb.exe.
        IO.File.Copy(IO.Path.Combine(StandIn.DataFolder, "YT_flp.htm"), IO.Path.Combine(Application.StartupPath, "YT_flp.htm"), True)
        Dim form As New FormYoutube()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Button2 is the search button, labelled "Search" in English. The tree is read straight after
    ''' the click, and node texts are returned in tree order.
    ''' </summary>
    Private Shared Function Search(ByVal form As FormYoutube, ByVal words As String) As String()
        form.TextBox1.Text = words
        form.Button2.PerformClick()
        Return form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    <Fact>
    Public Sub OpensInSpanishAndEnglishWithThePlayerPage()
        Using form = Open(False)
            Assert.Equal({"&Video", "&Ayuda"}, {form.MenuItem1.Text, form.MenuItem3.Text})
            Assert.Equal("Nombre del Video: ?", form.Label3.Text)
            Assert.Contains("swffile", form.WebBrowser1.DocumentText)
        End Using
        Using form = Open(True)
            Assert.Equal({"&Video", "Help", "Search"}, {form.MenuItem1.Text, form.MenuItem3.Text, form.Button2.Text})
            Assert.Equal("Video Name: ?", form.Label3.Text)
            Assert.Contains("swffile", form.WebBrowser1.DocumentText)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsItsMessageAndExitCloses()
        Using form = Open(True)
            Dim messages = StandIn.Answering(Sub() form.MenuItem4.PerformClick())
            Assert.Equal({"WinWeb Youtube Videos Done By Sample Dev {www.sampledev.example}"}, messages)
            form.MenuItem5.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SearchListsTheMatchingVideosSortedOrNone()
        Using form = Open(False)
            Assert.Equal({"Classic Rock Anthems Live", "Learn Guitar Riffs", "Rock Music for Studying"}, Search(form, "rock"))
            Assert.Equal({Rock1, Rock2}, form.TreeView1.Nodes.Cast(Of TreeNode)().Take(2).Select(Function(n) n.Tag))
            Assert.Equal("WinWeb Youtube Videos --> Buscar: rock", form.Text)
            ' The server needs every word to match, so "rock polka" gives no entries. The tree
            ' must be emptied rather than appended to, because the earlier three nodes have to
            ' disappear.
            form.TextBox1.Text = "rock polka"
            form.MenuItem2.PerformClick()
            Assert.Empty(form.TreeView1.Nodes)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAVideoPutsItInThePlayerInPlaceOfTheLastOne()
        Using form = Open(False)
            Search(form, "rock")
            ' Assigning SelectedNode is enough to load the player. The URL appears HTML-encoded in
            ' src, so "?f=videos&app=" reads "?f=videos&amp;app=".
            form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
            Assert.Contains("src=""" & Net.WebUtility.HtmlEncode(Rock1) & """", form.WebBrowser1.DocumentText)
            Assert.Equal("Nombre del Video: Classic Rock Anthems Live", form.Label3.Text)
            ' Switching the language mid-form checks that the label is worded at each selection,
            ' not only when the form is built.
            MainFormXD.IsEnglish = True
            form.TreeView1.SelectedNode = form.TreeView1.Nodes(1)
            Assert.Contains("src=""" & Net.WebUtility.HtmlEncode(Rock2) & """", form.WebBrowser1.DocumentText)
            ' The first video's ID must be gone, which proves the player's source was replaced
            ' rather than added to.
            Assert.DoesNotContain("rk8aQx2LmPo", form.WebBrowser1.DocumentText)
            Assert.Equal("Video Name: Learn Guitar Riffs", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadMenuAsksWhereToSaveAndShowsDescargar()
        ' A fresh GUID name ensures that the registry check below cannot pass on a value left over
        ' from an earlier run.
        Dim target As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".flv")
        Using form = Open(False)
            ' With no video selected, the download menu shows exactly one error message box.
            Dim messages = StandIn.Answering(Sub() form.MenuItem6.PerformClick())
            Assert.StartsWith("WinWeb Youtube Videos ERROR: ", Assert.Single(messages))
            Search(form, "rock")
            form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
            ' With no file name given, Answering cancels the file dialog, so Descargar must stay
            ' hidden.
            StandIn.Answering(Sub() form.MenuItem6.PerformClick())
            Assert.False(Global.WinWeb.My.MyProject.Forms.Descargar.Visible)
            ' Here the dialog is accepted with target, which must reach the registry and open
            ' Descargar with the selected video's URL.
            StandIn.Answering(Sub() form.MenuItem6.PerformClick(), target)
            Assert.Equal(target, Registry.GetValue(SaveKey, "GuardarDescargas", ""))
            Assert.Equal(Rock1, Global.WinWeb.My.MyProject.Forms.Descargar.Label2.Text)
            Assert.True(Global.WinWeb.My.MyProject.Forms.Descargar.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub YesDownloadsTheVideoAndListsTheResult()
        ' Descargar is driven directly here, without FormYoutube. The registry value alone tells
        ' it where to save.
        MainFormXD.IsEnglish = False
        StandIn.Use()
        Dim target As String = IO.Path.GetTempFileName()
        Registry.SetValue(SaveKey, "GuardarDescargas", target)
        Dim list As ListView = Global.WinWeb.My.MyProject.Forms.DownloadManager.ListView1
        Download(Rock1)
        ' The saved bytes must equal a fresh request of the same URL through the proxy, so the
        ' check does not depend on the catalogue's contents.
        Assert.Equal(New Net.WebClient().DownloadData(Rock1), IO.File.ReadAllBytes(target))
        Assert.Equal({Rock1, "data", "Descargado correctamente."}, Row(list))
        ' An unknown ID gets 404 from the server. The row's status wraps the exception's message
        ' in fixed Spanish text.
        Download("http://www.youtube.com/v/unknown1234")
        Assert.Matches("^Error al descargar\. ERROR: .+ Posiblemente no existe el link\.$", Row(list)(2))
    End Sub

    <Fact>
    Public Sub EnglishDownloadsKeepThreeColumns()
        MainFormXD.IsEnglish = True
        StandIn.Use()
        Registry.SetValue(SaveKey, "GuardarDescargas", IO.Path.GetTempFileName())
        Download(Rock1)
        Download(Rock2)
        Dim columns = Global.WinWeb.My.MyProject.Forms.DownloadManager.ListView1.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text)
        ' After two downloads, the headers must still be exactly three, so adding rows must never
        ' add columns.
        Assert.Equal({"File Name", "Type", "Status"}, columns)
    End Sub

    ''' <summary>
    ''' Fills Label2 as the download menu does, then clicks Button1 to start the download.
    ''' </summary>
    Private Shared Sub Download(ByVal url As String)
        Global.WinWeb.My.MyProject.Forms.Descargar.Label2.Text = url
        Global.WinWeb.My.MyProject.Forms.Descargar.Show()
        Global.WinWeb.My.MyProject.Forms.Descargar.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' DownloadManager is a shared default instance that gains a row per download, so only the last
    ''' row belongs to the current call.
    ''' </summary>
    Private Shared Function Row(ByVal list As ListView) As String()
        Return list.Items(list.Items.Count - 1).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function
End Class
