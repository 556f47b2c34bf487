Imports System.Text.RegularExpressions

''' <summary>
''' Groups network helpers (address format check, ping, hop-by-hop route trace) with a reversible
''' text encoding, in which DesEncripta undoes what Encripta produces.
''' </summary>
Public Class TestG
    Public Mensaje As String = ""

    Function IpValida(ByVal IP As String) As Boolean
        Dim TestIP As New Regex("^(([01]?\d\d?|2[0-4]\d|25[0-5])\.){3}([01]?\d\d?|25[0-5]|2[0-4]\d)$")

        ' The result starts as False, so the Else branch only has to leave.
        IpValida = False
        If TestIP.IsMatch(IP) Then
            IpValida = True
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Returns the round trip time to a hostNameOrAddress.
    ''' Includes the Name Resolution if passed a hostname.
    ''' </summary>
    ''' <param name="hostNameOrAddress">
    ''' Hostname or Address to Ping (ex: "www.contoso.com" or "127.0.0.1")
    ''' </param>
    ''' <returns>Number of milliseconds or ‑1 if an error occurs</returns>
    ''' <remarks>Time includes the Name Resolution if used</remarks>
    Function GetPingMs(ByRef hostNameOrAddress As String) As Long
        'Creamos una nueva instancia de System.Net.NetworkInformation.Ping
        Dim ping As New System.Net.NetworkInformation.Ping()

        ' A Send exception, such as an unresolvable host, returns the same -1 as a reply whose
        ' status is not Success.
        Try
            Dim reply As System.Net.NetworkInformation.PingReply = ping.Send(hostNameOrAddress)
            Return IIf(reply.Status = Net.NetworkInformation.IPStatus.Success, reply.RoundtripTime, -1)
        Catch ex As Exception
            Return -1
        Finally
            ' Finally disposes the Ping on both return paths.
            ping.Dispose()
        End Try
    End Function

    Function Ping(ByVal ip As String) As Boolean
        Try

            ' The call returns True only when the host answers; any exception, such as a malformed
            ' address, also becomes False.
            If My.Computer.Network.Ping(ip) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function Traceroute(ByVal ipAddressOrHostName As String) As String


        ' Resolves the name and probes only the first address in the list; an IP literal also
        ' passes through GetHostEntry.
        Dim ip As System.Net.IPAddress = System.Net.Dns.GetHostEntry(ipAddressOrHostName).AddressList(0)

        Dim sb As New System.Text.StringBuilder
        Dim texto As String

        Dim traceProcessMsg1 As String = "Traçant la ruta fins el proxy {0} (màxim de {1} salts):"
        Dim traceProcessMsg2 As String = "Trazando la ruta hasta el proxy {0} (máximo de {1} saltos):"

        Dim traceCompleteMsg1 As String = "Ruta completa."
        Dim traceCompleteMsg2 As String = "Ruta completa."


        Dim traceProcessBarMsg1 As String = "Traçant la ruta ..."
        Dim traceProcessBarMsg2 As String = "Trazando la ruta..."

        Using pinger As New System.Net.NetworkInformation.Ping

            Dim pingerOptions As New System.Net.NetworkInformation.PingOptions
            Dim stopwatch As New Stopwatch
            ' A 32-byte zero-filled payload is sent with each probe.
            Dim buffer As Byte() = New Byte(31) {}
            pingerOptions.DontFragment = True

            'TTL comença en 1
            pingerOptions.Ttl = 1
            ' TTL starts at 1 and grows by one after each hop that is not the destination, so hop
            ' n is probed with TTL n, up to 30 probes.
            Dim maxHops As Integer = 30

            If General.Idioma = "Catala" Then
                texto = traceProcessMsg1
            Else
                texto = traceProcessMsg2
            End If

            sb.AppendLine(String.Format(texto, ip, maxHops))
            sb.AppendLine()

            For hopNum As Integer = 1 To maxHops
                ' Each Send can block for up to 5 seconds, so DoEvents and Refresh let the form
                ' repaint between hops, e.g. "Trazando la ruta...3 de 30".
                Application.DoEvents()
                If General.Idioma = "Catala" Then
                    Principal.ProgressLabel.Text = traceProcessBarMsg1 & (hopNum.ToString.Trim() & " de ") & maxHops.ToString.Trim()
                Else
                    Principal.ProgressLabel.Text = traceProcessBarMsg2 & (hopNum.ToString.Trim() & " de ") & maxHops.ToString.Trim()
                End If

                Principal.ProgressLabel.Refresh()

                ' The per-hop time comes from the Stopwatch around the whole Send call, not from
                ' reply.RoundtripTime.
                stopwatch.Reset()
                stopwatch.Start()

                'enviem el ping
                Dim reply As System.Net.NetworkInformation.PingReply = pinger.Send(ip, 5000, buffer, pingerOptions)

                'parem els comptes
                stopwatch.Stop()

                'afegim el resultat a la llista de resultats
                sb.AppendLine(String.Format("{0}" & vbTab & "{1} ms" & vbTab & "{2}", hopNum, stopwatch.ElapsedMilliseconds, reply.Address))


                'hem arribat?
                If (reply.Status = Net.NetworkInformation.IPStatus.Success) Then
                    ' Success means the destination itself replied. Intermediate routers answer
                    ' with other statuses, and the line above records their address.
                    sb.AppendLine()
                    If General.Idioma = "Catala" Then
                        texto = traceCompleteMsg1
                    Else
                        texto = traceCompleteMsg2
                    End If

                    sb.AppendLine(texto)

                    Exit For
                Else
                    'incrementa TTL per a la propera iteració
                    pingerOptions.Ttl += 1

                End If


            Next hopNum
        End Using

        ' Returns the header, a blank line, one tab-separated line per hop and, when the
        ' destination was reached, the completion message.
        Return sb.ToString()

    End Function

    Function Encripta(ByVal Pass As String) As String
        Dim Clave As String, Car1 As String, Car2 As String, i As Integer
        Clave = "%ü&/@#$C"
        Encripta = ""
        ' Each character is XORed with the key character at position ((i-1) Mod 8)+1, so i=9
        ' reuses the first. The result is written as two hex digits; the "0" prefix turns Hex 5
        ' into "05", making the output twice the input length.
        For i = 1 To Len(Pass)
            Car1 = Mid(Pass, i, 1)
            Car2 = Mid(Clave, ((i - 1) Mod Len(Clave)) + 1, 1)
            Encripta = Encripta & Right("0" & Hex(Asc(Car2) Xor Asc(Car1)), 2)
        Next
    End Function

    Function DesEncripta(ByVal Pass As String) As String
        Dim Clave As String, Car1 As String, Car2 As String, i As Integer, j As Integer
        Clave = "%ü&/@#$C"
        DesEncripta = ""
        j = 1
        ' Reads two hex digits per character. j counts decoded characters to select the same key
        ' position Encripta used, and XOR with that key character restores the original code.
        For i = 1 To Len(Pass) Step 2
            Car1 = Mid(Pass, i, 2)
            Car2 = Mid(Clave, ((j - 1) Mod Len(Clave)) + 1, 1)
            DesEncripta = DesEncripta & Chr(Asc(Car2) Xor Val("&h" & Car1))
            j = j + 1
        Next
    End Function

End Class
