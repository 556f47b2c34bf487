''' <summary>
''' Tests the Firefox group of the main window against a prefs.js in a temporary profile. The
''' constructor redirects ApplicationData to a random folder, creates a profile folder and writes a
''' complete Config.txt. The Firefox module then reads and rewrites only that file. Dispose restores
''' the variable and deletes the folder.
''' </summary>
Public Class FirefoxTests
    Inherits Programa

    ''' <summary>
    ''' A random name gives every test instance its own folder.
    ''' </summary>
    Private ReadOnly carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly prefs As String = IO.Path.Combine(carpeta, "Mozilla", "Firefox", "Profiles", "abc.default", "prefs.js")
    ''' <summary>
    ''' The previous value may be Nothing, and setting Nothing back removes the variable.
    ''' </summary>
    Private ReadOnly configuracionAnterior As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub New()
        'Mono pren la carpeta ApplicationData de XDG_CONFIG_HOME
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", carpeta)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(prefs))
        Configurar("10.1.1.1", "10.1.1.2", "10.1.1.3", "", "")
    End Sub

    Private Function Preferencia(ByVal nombre As String) As String
        ' Single fails on a missing or repeated preference line, so it also checks that
        ' CambiarPreferencia replaces the line rather than adding a second one.
        Return IO.File.ReadAllLines(prefs).Single(Function(linea) linea.StartsWith("user_pref(""" & nombre & ""","))
    End Function

    <Fact>
    Sub SeleccionarApagarYEncenderElProxyDeFirefox()
        IO.File.WriteAllLines(prefs, {"user_pref(""browser.startup.page"", 3);", "user_pref(""network.proxy.http"", ""10.139.33.2"");",
                                      "user_pref(""network.proxy.http_port"", 3128);", "user_pref(""network.proxy.type"", 1);"})
        Dim ventana As Principal = Arrancar()
        Assert.True(ventana.GroupBoxFirefox.Enabled)
        Assert.Equal("Besalu", ventana.ComboBox1.Text)
        Assert.Equal("Desactivar", ventana.Button2.Text)

        ' Choosing another proxy rewrites only the quoted address, keeps the port, and updates
        ' IPProxy.
        ventana.ComboBox1.SelectedItem = "Olot"
        Assert.Equal("user_pref(""network.proxy.http"", ""10.139.38.2"");", Preferencia("network.proxy.http"))
        Assert.Equal("user_pref(""network.proxy.http_port"", 3128);", Preferencia("network.proxy.http_port"))
        Assert.Equal("10.139.38.2", IPProxy)

        ventana.Button2.PerformClick()
        Assert.Equal("user_pref(""network.proxy.type"", 0);", Preferencia("network.proxy.type"))
        Assert.Equal("Activar", ventana.Button2.Text)

        ventana.Button2.PerformClick()
        Assert.Equal("user_pref(""network.proxy.type"", 1);", Preferencia("network.proxy.type"))
        Assert.Equal("Desactivar", ventana.Button2.Text)
        ' Lines without the changed prefixes survive every rewrite.
        Assert.Contains("user_pref(""browser.startup.page"", 3);", IO.File.ReadAllLines(prefs))
    End Sub

    <Fact>
    Sub SinCarpetaDePerfilesElGrupoQuedaDesactivado()
        ' Without the folder no Profiles directory exists, and the group is expected to stay
        ' disabled.
        IO.Directory.Delete(carpeta, True)
        Assert.False(Arrancar().GroupBoxFirefox.Enabled)
    End Sub

    Public Overrides Sub Dispose()
        ' The base Dispose closes the forms and restores Config.txt before the variable is reset.
        MyBase.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", configuracionAnterior)
        If IO.Directory.Exists(carpeta) Then IO.Directory.Delete(carpeta, True)
    End Sub
End Class
