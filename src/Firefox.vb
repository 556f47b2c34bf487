''' <summary>
''' Reads and writes Firefox's proxy settings in the prefs.js of every profile under the Profiles
''' folder that Principal.DetectarFirefox checks. network.proxy.type 1 is the manual proxy, 0 no
''' proxy; network.proxy.http and network.proxy.http_port hold the proxy.
''' </summary>
Module Firefox

    Private Function ArchivosPrefs() As List(Of String)
        Dim archivos As New List(Of String)
        Dim perfiles As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Mozilla\Firefox\Profiles\"
        For Each perfil As String In IO.Directory.GetDirectories(perfiles)
            Dim archivo As String = IO.Path.Combine(perfil, "prefs.js")
            If IO.File.Exists(archivo) Then
                archivos.Add(archivo)
            End If
        Next
        Return archivos
    End Function

    'Inici de la línia de prefs.js que dona valor a la preferència
    Private Function Prefijo(ByVal nombre As String) As String
        Return "user_pref(""" & nombre & ""","
    End Function

    Private Function Preferencia(ByVal nombre As String) As String
        'Valor de la preferència al primer prefs.js que la tingui, sense cometes
        Dim inicio As String = Prefijo(nombre)
        For Each archivo As String In ArchivosPrefs()
            For Each linea As String In IO.File.ReadAllLines(archivo)
                If linea.StartsWith(inicio) Then
                    Return linea.Substring(inicio.Length).TrimEnd(")"c, ";"c, " "c).Trim(""""c, " "c)
                End If
            Next
        Next
        Return ""
    End Function

    Private Sub CambiarPreferencia(ByVal nombre As String, ByVal valor As String)
        Dim inicio As String = Prefijo(nombre)
        For Each archivo As String In ArchivosPrefs()
            Dim lineas As New List(Of String)(IO.File.ReadAllLines(archivo))
            lineas.RemoveAll(Function(linea) linea.StartsWith(inicio))
            lineas.Add(inicio & " " & valor & ");")
            IO.File.WriteAllLines(archivo, lineas)
        Next
    End Sub

    Function IsProxyFirefoxActive() As Boolean
        Return Preferencia("network.proxy.type") = "1"
    End Function

    Function ActualFirefoxProxy() As String
        Return Preferencia("network.proxy.http")
    End Function

    Sub EnableProxyFireFox()
        CambiarPreferencia("network.proxy.type", "1")
    End Sub

    Sub DisableProxyFireFox()
        CambiarPreferencia("network.proxy.type", "0")
    End Sub

    Sub ChangeProxyFireFox(ByVal ip As String, ByVal port As String)
        CambiarPreferencia("network.proxy.http", """" & ip & """")
        CambiarPreferencia("network.proxy.http_port", port)
    End Sub
End Module
