' Plain stand-in for a browser engine, which Debian's Mono lacks: with MONO_BROWSER_ENGINE=webkit,
' Mono's WebBrowser control loads this assembly (mono-webkit) and hands its Navigate calls to the
' Navigation below, whose Go(url) fetches the URL with an HTTP GET (http_proxy applies) and shows
' nothing. Visual Basic can't declare an event whose delegate returns a value, as
' IWebBrowser.CreateNewWindow's does, so WebBrowser is made through a RealProxy that answers
' IWebBrowser: Navigation hands out the Navigation, Load and Initialized say True, the rest does nothing.
Namespace Mono.WebKit

    <Engine()>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return CType(New Engine().GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly pages As New Navigation()

        Public Sub New()
            MyBase.New(GetType(IWebBrowser))
        End Sub

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(msg, IConstructionCallMessage), CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim c As IMethodCallMessage = CType(msg, IMethodCallMessage)
            Dim result As Object = Nothing
            Select Case c.MethodName
                Case "get_Navigation"
                    result = pages
                Case "Load", "get_Initialized"
                    result = True
                Case "get_Offline"
                    result = False
            End Select
            Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
        End Function

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function
    End Class

    Public Class Navigation
        Implements INavigation

        Public Sub Go(ByVal url As String) Implements INavigation.Go
            Call New WebClient().DownloadStringAsync(New Uri(url))
        End Sub

        Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
            Get
                Return 0
            End Get
        End Property

        Public Function Back() As Boolean Implements INavigation.Back
            Return False
        End Function

        Public Function Forward() As Boolean Implements INavigation.Forward
            Return False
        End Function

        Public Sub Go(ByVal index As Integer) Implements INavigation.Go
        End Sub

        Public Sub Go(ByVal index As Integer, ByVal relative As Boolean) Implements INavigation.Go
        End Sub

        Public Sub Go(ByVal url As String, ByVal flags As LoadFlags) Implements INavigation.Go
        End Sub

        Public Sub Home() Implements INavigation.Home
        End Sub

        Public Sub Reload() Implements INavigation.Reload
        End Sub

        Public Sub Reload(ByVal [option] As ReloadOption) Implements INavigation.Reload
        End Sub

        Public Sub [Stop]() Implements INavigation.Stop
        End Sub
    End Class
End Namespace
