Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the stand-in server and answers the program's modal dialogs, as a user would.
''' </summary>
Friend Module StandIn

    Public ReadOnly DataFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly Served As WebProxy = Start(DataFolder)

    ''' <summary>Points the program's web requests at the stand-in server with the catalogue and weather files.</summary>
    Public Sub Use()
        WebRequest.DefaultWebProxy = Served
    End Sub

    ''' <summary>Starts a stand-in server on a free loopback port, serving the data files in folder.</summary>
    Public Function Start(ByVal folder As String) As WebProxy
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim server As New Thread(Sub() StandInServer.Serve(listener, folder)) With {.IsBackground = True}
        server.Start()
        Return New WebProxy("http://127.0.0.1:" & DirectCast(listener.LocalEndpoint, IPEndPoint).Port)
    End Function

    ''' <summary>
    ''' Runs action, answering each modal dialog that it opens: a message box is closed and its text
    ''' kept; a file dialog is given fileName and accepted, or cancelled where fileName is Nothing.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As New List(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                    ' Mono's file dialog deadlocks when closed while it still draws the folder's image thumbnails: answer a tick later.
                    If Not seen.Contains(dialog) Then seen.Add(dialog) : Continue For
                    Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then messages.Add(CStr(text.GetValue(dialog)))
                    If text IsNot Nothing OrElse fileName Is Nothing Then
                        dialog.Close()
                    Else
                        Controls(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        dialog.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return messages
    End Function

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
End Module
