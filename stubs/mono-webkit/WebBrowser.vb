' Stand-in for a browser engine, which Mono's WebBrowser control lacks on Debian: it renders nothing.
' Mono's control loads it when MONO_BROWSER_ENGINE=webkit and calls it through IWebBrowser. Visual Basic
' can't declare IWebBrowser.CreateNewWindow (its delegate returns a value), so the engine is a proxy that
' answers the calls: Navigation.Go fetches an http url with WebClient (which honours http_proxy), saves a
' response sent as an attachment in the current folder, and raises LoadStarted, LoadCommited and
' LoadFinished on the thread that called it. The members that the control and the download job don't
' use do nothing.
<Engine>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return CType(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Public Class Engine
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private loadStarted As LoadStartedEventHandler
    Private loadCommited As LoadCommitedEventHandler
    Private loadFinished As LoadFinishedEventHandler

    Public Sub New(serverType As Type)
        MyBase.New(serverType)
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return fromType Is GetType(IWebBrowser) OrElse fromType Is GetType(INavigation)
    End Function

    Public Overrides Function Invoke(message As IMessage) As IMessage
        If TypeOf message Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(message, GetTransparentProxy())
        End If
        Dim [call] As IMethodCallMessage = message
        Dim result As Object = Nothing
        Select Case [call].MethodName
            Case "Load" : result = True
            Case "get_Navigation" : result = GetTransparentProxy()
            Case "add_LoadStarted" : loadStarted = [call].Args(0)
            Case "add_LoadCommited" : loadCommited = [call].Args(0)
            Case "add_LoadFinished" : loadFinished = [call].Args(0)
            Case "Go"
                If [call].ArgCount = 1 AndAlso TypeOf [call].Args(0) Is String Then Go([call].Args(0))
        End Select
        Dim returnType = CType([call].MethodBase, MethodInfo).ReturnType
        If result Is Nothing AndAlso returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then
            result = Activator.CreateInstance(returnType)
        End If
        Return New ReturnMessage(result, Nothing, 0, [call].LogicalCallContext, [call])
    End Function

    Private Sub Go(url As String)
        If url = "" Then url = "about:blank"
        Dim context = SynchronizationContext.Current
        Dim sender = GetTransparentProxy()
        context.Post(Sub(state) loadStarted(sender, New LoadStartedEventArgs(url, Nothing)), Nothing)
        ThreadPool.QueueUserWorkItem(
            Sub(state)
                If url.StartsWith("http") Then Fetch(url)
                context.Post(
                    Sub(done)
                        loadCommited(sender, New LoadCommitedEventArgs(url))
                        loadFinished(sender, New LoadFinishedEventArgs(url))
                    End Sub, Nothing)
            End Sub)
    End Sub

    Private Shared Sub Fetch(url As String)
        Using client As New WebClient()
            Dim data As Byte()
            Try
                data = client.DownloadData(url)
            Catch ex As WebException
                Return
            End Try
            Dim header = client.ResponseHeaders("Content-Disposition")
            If header Is Nothing Then Return
            Dim disposition As New ContentDisposition(header)
            If Not disposition.Inline AndAlso disposition.FileName <> "" Then
                File.WriteAllBytes(Path.GetFileName(disposition.FileName), data)
            End If
        End Using
    End Sub
End Class
