''' <summary>
''' A test that presses Iniciar Test: it runs only inside the stand-in network,
''' stubs/melvilix/run, never on the machine's own network.
''' </summary>
Public Class RedFactAttribute
    Inherits FactAttribute

    ''' <summary>
    ''' Without this variable every RedFact test is reported as skipped rather than run.
    ''' </summary>
    Public Sub New()
        If Environment.GetEnvironmentVariable("MELVILIX_NS") Is Nothing Then Skip = "runs only inside stubs/melvilix/run"
    End Sub
End Class

''' <summary>
''' The test run in the stand-in network, started with the listed proxies Barcelona and Besalu up
''' (README). Node and super node answer on 127.0.0.2 and 127.0.0.3; 192.0.2.1 has no route;
''' 198.51.100.2 has a route but never answers.
''' </summary>
Public Class TestRedTests
    Inherits Programa

    Private Const Barcelona As String = "10.138.27.163"
    Private Const Besalu As String = "10.139.33.2"
    Private Const Inalcanzable As String = "192.0.2.1"
    Private Const Callado As String = "198.51.100.2"
    ''' <summary>
    ''' The network credentials come from the environment, so no real password is written in the
    ''' tests.
    ''' </summary>
    Private ReadOnly usuarioRed As String = Environment.GetEnvironmentVariable("MELVILIX_USER")
    Private ReadOnly pwdRed As String = Environment.GetEnvironmentVariable("MELVILIX_PWD")
    ''' <summary>
    ''' Addresses removed by Apagar, added back in Dispose.
    ''' </summary>
    Private ReadOnly apagadas As New List(Of String)

    Private Shared Sub Ip(ByVal orden As String, ByVal direccion As String)
        ' Adds or removes the address as a /32 on loopback. Removing it makes that proxy
        ' unreachable. WaitForExit makes the change take effect before the test goes on.
        Using proceso As Process = Process.Start("ip", "addr " & orden & " " & direccion & "/32 dev lo")
            proceso.WaitForExit()
        End Using
    End Sub

    ''' <summary>Takes listed proxies off the stand-in network until the test ends.</summary>
    Private Sub Apagar(ByVal ParamArray direcciones() As String)
        For Each direccion As String In direcciones
            Ip("del", direccion)
            apagadas.Add(direccion)
        Next
    End Sub

    Private Function Probar(ByVal nodo As String, ByVal superNodo As String, ByVal proxy As String,
                            Optional ByVal clave As String = Nothing, Optional ByVal traceRoute As String = "0") As Principal
        ' A Nothing clave uses the real password. A value such as "mala" gives a wrong one.
        Configurar(nodo, superNodo, proxy, usuarioRed, If(clave, pwdRed), traceRoute)
        Dim ventana As Principal = Arrancar()
        ' Messages from the start are dropped, so Avisos holds only those of the test run.
        Avisos.Clear()
        ventana.ButtonIniciar.PerformClick()
        Return ventana
    End Function

    ''' <summary>
    ''' Each item in the message list is expected to be a String.
    ''' </summary>
    Private Shared Function Lista(ByVal ventana As Principal) As List(Of String)
        Return ventana.ListBoxMensajes.Items.Cast(Of String)().ToList()
    End Function

    <RedFact>
    Sub TodoRespondeTestCorrecto()
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Barcelona)

        Assert.Equal("TEST CORRECTO", ventana.LabelInfo.Text)
        Assert.Equal(Color.Green, ventana.LabelInfo.ForeColor)
        Assert.Contains("Comprobada la conexión con Internet, se ha accedido a Google.com", Lista(ventana))
        Assert.StartsWith("La prueba de conexión ha sido satisfactoria.", Avisos.Single())
        'Els adaptadors del espai de xarxa
        Assert.Contains(Lista(ventana), Function(linea) linea.EndsWith(" - mvx0"))
        Assert.Contains(Lista(ventana), Function(linea) linea.EndsWith(" - mvx1"))
    End Sub

    <RedFact>
    Sub NodoNoResponde()
        Configurar(Inalcanzable, "127.0.0.3", Barcelona, usuarioRed, pwdRed)
        Dim ventana As Principal = Arrancar()
        ' The menu item runs the same test as ButtonIniciar.
        ventana.InciarTestGuifinetToolStripMenuItem.PerformClick()

        Assert.Equal("Fallo en tu nodo", ventana.LabelInfo.Text)
        Assert.Contains("No se pudo establecer conexión con tu Nodo: " & Inalcanzable, Lista(ventana))
    End Sub

    <RedFact>
    Sub SuperNodoNoRespondeYElProxyNoSePrueba()
        Dim ventana As Principal = Probar("127.0.0.2", Inalcanzable, Barcelona)

        ' ProxyActivo codes as these tests expect them: 4 proxy untested after a super node
        ' failure, 2 another proxy answered, 3 none answered, 1 wrong password.
        Assert.Equal(4, ProxyActivo)
        Assert.Equal("Fallo en el Super Nodo", ventana.LabelInfo.Text)
        Assert.Contains("Imposible conectar con el Proxy, por el fallo del Super Nodo", Lista(ventana))
    End Sub

    <RedFact>
    Sub ProxyConfiguradoFallaPeroOtroDeLaListaResponde()
        ' With Besalu down, Barcelona is the only other proxy that can answer, so the reported one
        ' is predictable.
        Apagar(Besalu)
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Inalcanzable)

        Assert.Equal(2, ProxyActivo)
        Assert.True(InternetActiva)
        Assert.Contains(" para ello se ha utilizado otro proxy, el: " & Barcelona, Lista(ventana))
        Assert.Equal("Fallo en el Proxy", ventana.LabelInfo.Text)
        ' The single warning lists the proxies that answered as name, colon, address.
        Assert.Contains("Barcelona: " & Barcelona, Avisos.Single())
    End Sub

    <RedFact>
    Sub NingunProxyRespondeFalloDeTroncal()
        Apagar(Barcelona, Besalu)
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Inalcanzable)

        Assert.Equal(3, ProxyActivo)
        Assert.Equal("Posible fallo de la troncal, comunicalo a Melvilix.net!", ventana.LabelInfo.Text)
        Assert.Contains("No se pudo conectar con ningún proxy de Melvilix.net, posible fallo de troncal.", Lista(ventana))
    End Sub

    <RedFact>
    Sub ContrasenaErroneaOfreceLosOtrosProxys()
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Barcelona, "mala")

        Assert.Equal(1, ProxyActivo)
        Assert.False(InternetActiva)
        Assert.Equal("Fallo en el Proxy", ventana.LabelInfo.Text)
        Assert.Contains("Besalu: " & Besalu, Avisos.Single())
        ' The configured proxy is left out of the offered alternatives.
        Assert.DoesNotContain(Barcelona, Avisos.Single())

        'Una segona prova els torna a llistar un sol cop
        Avisos.Clear()
        ventana.ButtonIniciar.PerformClick()
        ' IndexOf equal to LastIndexOf means "Besalu" appears once, so a second run must not add
        ' the list again.
        Assert.Equal(Avisos.Single().IndexOf("Besalu"), Avisos.Single().LastIndexOf("Besalu"))
    End Sub

    <RedFact>
    Sub GetPingMsSinRespuestaDevuelveMenosUno()
        ' A loopback reply gives milliseconds between 0 and 1000. An address that never answers
        ' gives -1 from both classes.
        Assert.InRange(New TestG().GetPingMs("127.0.0.2"), 0L, 1000L)
        Assert.Equal(-1L, New TestG().GetPingMs(Callado))
        Assert.Equal(-1L, New CheckInternetConnection().GetPingMs(Callado))
    End Sub

    <RedFact>
    Sub SinProxyLaPruebaDirectaFallaYPideElProxy()
        ' An empty proxy leaves only the direct attempt, which fails here.
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", "")

        Assert.Equal("FALLO AL ACCEDER A INTERNET", ventana.LabelInfo.Text)
        Assert.Equal("No ha sido posible conectar con Internet, introduzca los datos del proxy en la configuración.", Avisos.Single())
    End Sub

    <RedFact>
    Sub TrazaLaRutaHastaElProxy()
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Barcelona, traceRoute:="1")

        Assert.Contains("Trazando la ruta hasta el proxy " & Barcelona & " (máximo de 30 saltos):", Lista(ventana))
        ' A hop line is the hop number, a tab, the time ending in " ms", a tab and the address. On
        ' loopback the proxy is the first hop.
        Assert.Contains(Lista(ventana), Function(linea) linea.StartsWith("1" & vbTab) AndAlso linea.EndsWith(" ms" & vbTab & Barcelona))
        Assert.Contains("Ruta completa.", Lista(ventana))
    End Sub

    <RedFact>
    Sub CopiarPoneLaListaEnElPortapapeles()
        Dim ventana As Principal = Probar("127.0.0.2", "127.0.0.3", Barcelona)
        ventana.ButtonPortapapeles.PerformClick()

        ' Every list line, the last included, is followed by a newline.
        Assert.Equal(String.Join(vbNewLine, Lista(ventana)) & vbNewLine, Clipboard.GetText())
    End Sub

    <RedFact>
    Sub AyudaExplicaElUltimoResultado()
        Dim ventana As Principal = Probar(Inalcanzable, "127.0.0.3", Barcelona)
        Avisos.Clear()
        ' The help button explains the result of the last test, here the unreachable node.
        ventana.Buttonhelp.PerformClick()

        Assert.StartsWith("No se puede establecer conexión con tu nodo", Avisos.Single())
    End Sub

    Public Overrides Sub Dispose()
        ' Forms and Config.txt are restored first, then each removed proxy address is added back.
        MyBase.Dispose()
        For Each direccion As String In apagadas
            Ip("add", direccion)
        Next
    End Sub
End Class
