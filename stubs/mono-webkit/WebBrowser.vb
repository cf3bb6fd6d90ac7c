' STAND-IN, not a browser engine: Mono's WebBrowser control loads this assembly (mono-webkit) when
' MONO_BROWSER_ENGINE=webkit. It renders nothing. Navigation.Go(url) reads the page at url (a file
' path or an http URL) and raises LoadStarted, LoadCommited and LoadFinished;
' Document.DocumentElement.OuterHTML gives and takes the page's text; Load gives True; every other
' call does nothing. Visual Basic can't implement Mono.WebBrowser.IWebBrowser (one of its events
' returns a value), so the object is a remoting proxy that answers each call by its method name.
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

Namespace Mono.WebKit

    <EngineProxy()> _
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)> _
    Public Class EngineProxyAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return DirectCast(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    ''' <summary>
    ''' Plays the browser, its Navigation, its Document and the DocumentElement at once.
    ''' </summary>
    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly handlers As New Dictionary(Of String, [Delegate])
        Private page As String = ""

        Public Sub New(ByVal serverType As Type)
            MyBase.New(serverType)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim ctorCall = TryCast(msg, IConstructionCallMessage)
            If ctorCall IsNot Nothing Then
                Return Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(ctorCall, DirectCast(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim methodCall = DirectCast(msg, IMethodCallMessage)
            Dim name As String = methodCall.MethodName
            Dim result As Object = Nothing
            If name.StartsWith("add_") Then
                Dim key As String = name.Substring(4)
                handlers(key) = [Delegate].Combine(Lookup(key), DirectCast(methodCall.Args(0), [Delegate]))
            ElseIf name.StartsWith("remove_") Then
                Dim key As String = name.Substring(7)
                handlers(key) = [Delegate].Remove(Lookup(key), DirectCast(methodCall.Args(0), [Delegate]))
            ElseIf name = "Load" Then
                result = True
            ElseIf name = "get_Navigation" OrElse name = "get_Document" OrElse name = "get_DocumentElement" Then
                result = GetTransparentProxy()
            ElseIf name = "get_OuterHTML" Then
                result = page
            ElseIf name = "set_OuterHTML" Then
                page = CStr(methodCall.Args(0))
            ElseIf name = "Go" Then
                Go(CStr(methodCall.Args(0)))
            Else
                Dim returnType As Type = DirectCast(methodCall.MethodBase, MethodInfo).ReturnType
                If returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then result = Activator.CreateInstance(returnType)
            End If
            Return New ReturnMessage(result, Nothing, 0, methodCall.LogicalCallContext, methodCall)
        End Function

        Private Sub Go(ByVal url As String)
            Dim uri As String = url
            If url.StartsWith("http") Then
                page = New System.Net.WebClient().DownloadString(url)
            Else
                page = System.IO.File.ReadAllText(url)
                uri = New Uri(System.IO.Path.GetFullPath(url)).AbsoluteUri
            End If
            Raise("LoadStarted", uri, "")
            Raise("LoadCommited", uri)
            Raise("LoadFinished", uri)
        End Sub

        Private Function Lookup(ByVal key As String) As [Delegate]
            Dim handler As [Delegate] = Nothing
            handlers.TryGetValue(key, handler)
            Return handler
        End Function

        Private Sub Raise(ByVal key As String, ByVal ParamArray args() As Object)
            Dim handler As [Delegate] = Lookup(key)
            If handler Is Nothing Then Return
            Dim argsType As Type = handler.GetType().GetMethod("Invoke").GetParameters()(1).ParameterType
            handler.DynamicInvoke(GetTransparentProxy(), Activator.CreateInstance(argsType, args))
        End Sub
    End Class
End Namespace
