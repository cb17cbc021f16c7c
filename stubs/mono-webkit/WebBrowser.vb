' Stand-in for the browser engine (mono-webkit) that Mono's WebBrowser control loads when
' MONO_BROWSER_ENGINE=webkit: it draws nothing, but loads the page that is opened (a file, an
' http(s) address or about:blank), keeps the history, and hands the parsed page to Mono's
' HtmlDocument through the Mono.WebBrowser interfaces. HtmlAgilityPack does the parsing.
' Visual Basic cannot declare IWebBrowser's CreateNewWindow event (its delegate returns a value:
' error BC31084), so no class here can implement IWebBrowser. Mono gets a proxy in its place that
' casts to IWebBrowser and hands each call to the member of that name on Engine; the members
' that Engine lacks, which NETflow never reaches, do nothing.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports HtmlAgilityPack
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

''' <summary>
''' The class that Mono creates: EngineProxyAttribute answers with a proxy instead.
''' </summary>
<EngineProxy>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineProxyAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
        Return CType(New EngineProxy().GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Public Class EngineProxy
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly engine As New Engine()

    Public Sub New()
        MyBase.New(GetType(WebBrowser))
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(ByVal type As Type, ByVal proxy As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return type Is GetType(IWebBrowser) OrElse type.IsInstanceOfType(engine)
    End Function

    Public Overrides Function Invoke(ByVal message As IMessage) As IMessage
        Dim callMessage As IMethodCallMessage = CType(message, IMethodCallMessage)
        If TypeOf message Is IConstructionCallMessage Then
            ' Mono's own reply to a construction; its constructor is not public.
            Dim response As Type = GetType(ReturnMessage).Assembly.GetType("System.Runtime.Remoting.Messaging.ConstructionResponse")
            Return CType(Activator.CreateInstance(response, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {Nothing, Nothing, callMessage}, Nothing), IMessage)
        End If
        Dim called As MethodInfo = CType(callMessage.MethodBase, MethodInfo)
        Dim target As MethodInfo = GetType(Engine).GetMethod(called.Name, called.GetParameters().Select(Function(p) p.ParameterType).ToArray())
        Dim result As Object = Nothing
        If target IsNot Nothing Then
            result = target.Invoke(engine, callMessage.Args)
        ElseIf called.ReturnType.IsValueType AndAlso called.ReturnType IsNot GetType(Void) Then
            result = Activator.CreateInstance(called.ReturnType)
        End If
        Return New ReturnMessage(result, Nothing, 0, callMessage.LogicalCallContext, callMessage)
    End Function
End Class

''' <summary>
''' The engine's work, under the names of IWebBrowser's members.
''' </summary>
Public Class Engine
    Implements INavigation

    Private ReadOnly history As New List(Of String)
    Private current As Integer = -1
    Private page As Node

    Public Event LoadStarted As LoadStartedEventHandler
    Public Event LoadCommited As LoadCommitedEventHandler
    Public Event LoadFinished As LoadFinishedEventHandler

    Public ReadOnly Property Document As IDocument
        Get
            Return page
        End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
        Get
            Return Me
        End Get
    End Property

    Public Function Load(ByVal handle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean
        Return True
    End Function

    Public Sub [Stop]() Implements INavigation.Stop
    End Sub

    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
        Get
            Return current > 0
        End Get
    End Property

    Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
        Get
            Return current < history.Count - 1
        End Get
    End Property

    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
        Get
            Return history.Count
        End Get
    End Property

    Public Function Back() As Boolean Implements INavigation.Back
        Return Move(-1)
    End Function

    Public Function Forward() As Boolean Implements INavigation.Forward
        Return Move(1)
    End Function

    Public Sub Go(ByVal offset As Integer) Implements INavigation.Go
        Move(offset)
    End Sub

    Public Sub Go(ByVal offset As Integer, ByVal relative As Boolean) Implements INavigation.Go
        Move(If(relative, offset, offset - current))
    End Sub

    Public Sub Home() Implements INavigation.Home
        Go("about:blank")
    End Sub

    Public Sub Reload() Implements INavigation.Reload
        Reload(ReloadOption.None)
    End Sub

    Public Sub Reload(ByVal options As ReloadOption) Implements INavigation.Reload
        If current >= 0 Then Show(history(current))
    End Sub

    Public Sub Go(ByVal url As String, ByVal flags As LoadFlags) Implements INavigation.Go
        Go(url)
    End Sub

    ''' <summary>
    ''' Opens a new page: what was ahead of the current page in the history is dropped.
    ''' </summary>
    Public Sub Go(ByVal url As String) Implements INavigation.Go
        If Path.IsPathRooted(url) Then
            url = New Uri(url).AbsoluteUri
        ElseIf Not url.Contains(":") Then
            url = "http://" & url
        End If
        history.RemoveRange(current + 1, history.Count - current - 1)
        history.Add(url)
        current = history.Count - 1
        Show(url)
    End Sub

    Private Function Move(ByVal offset As Integer) As Boolean
        If current + offset < 0 OrElse current + offset >= history.Count Then
            ' Mono's WebBrowser drops its document before Back and Forward: hand back the page that stays.
            If current >= 0 Then RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(history(current)))
            Return False
        End If
        current += offset
        Show(history(current))
        Return True
    End Function

    Private Sub Show(ByVal url As String)
        RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, Nothing))
        Dim html As New HtmlDocument()
        Try
            html.LoadHtml(Fetch(url))
        Catch ex As System.Exception
            html.LoadHtml("<html><head><title>Cannot open " & HtmlDocument.HtmlEncode(url) & "</title></head><body>" &
                          HtmlDocument.HtmlEncode(ex.Message) & "</body></html>")
        End Try
        page = New Node(html.DocumentNode, url)
        RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
        RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
    End Sub

    Private Shared Function Fetch(ByVal url As String) As String
        If url = "about:blank" Then Return String.Empty
        Dim address As New Uri(url)
        If address.IsFile Then Return File.ReadAllText(address.LocalPath)
        Using client As New WebClient()
            Return client.DownloadString(address)
        End Using
    End Function
End Class
