Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Public Class CheckInternetConnection

    ''' <summary>
    ''' Holds the status text of the last check called; each check overwrites it, and some leave it
    ''' empty.
    ''' </summary>
    Public Mensaje As String = ""

    ''' <summary>
    ''' Fills lpdwFlags with the connection bits below and returns nonzero when the system reports a
    ''' connection; dwReserved must be 0.
    ''' </summary>
    Public Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As _
    Int32, ByVal dwReserved As Int32) As Int32

    ' Local system has a valid connection to the Internet. 
    ' but it might or might not be currently connected.
    Public Const ModemConnection As Int32 = &H1

    ' Local system uses a local area network to connect to the Internet. 
    Public Const LanConnection As Int32 = &H2

    ' Local system uses a proxy server to connect to the Internet. 
    Public Const ProxyConnection As Int32 = &H4

    ' Local system's modem is busy with a non-Internet connection.
    Public Const ModemConnectionIsBusy As Int32 = &H8

    ' Local system is in offline mode.
    Public Const InternetIsOffline As Int32 = &H20

    ' Local system has a valid connection to the Internet, 
    ' but it might or might not be currently connected.
    Public Const InternetConnectionIsConfigured As Int32 = &H40

    ' Local system has RAS installed.
    Public Const RasInstalled As Int32 = &H10

    ' The function returns True if a local area network (LAN) is connected.
    Function IsLanConnection() As Boolean
        Dim lanFlag As Int32
        InternetGetConnectedState(lanFlag, 0)
        ' Tests a single bit, so other flags set at the same time, such as proxy or RAS, do not
        ' change the result.
        Dim resultado As Boolean = (lanFlag And LanConnection) <> 0
        If resultado = True Then
            ' Any value of Idioma other than "Catala" gives the Spanish text.
            If Idioma = "Catala" Then
                Mensaje = "Connexió a internet via LAN/WLAN"
            Else
                Mensaje = "Conexión a Internet via LAN/WLAN"
            End If
        Else
            Mensaje = ""
        End If
        Return resultado
    End Function

    ' The function returns True if a modem is connected.
    Function IsModemConnection() As Boolean
        Dim modemFlag As Int32
        InternetGetConnectedState(modemFlag, 0)
        Dim resultado As Boolean = (modemFlag And ModemConnection) <> 0
        Mensaje = ""
        Return resultado
    End Function

    ' The function returns True if we are using a proxy server 
    ' to connect to the Internet.
    Function IsProxyConnection() As Boolean
        Dim proxyFlag As Int32
        InternetGetConnectedState(proxyFlag, 0)
        Dim resultado As Boolean = (proxyFlag And ProxyConnection) <> 0
        If Idioma = "Catala" Then
            Mensaje = IIf(resultado, "El proxy està actiu.", "El proxy no està actiu.")
        Else
            Mensaje = IIf(resultado, "El proxy está activo.", "El proxy no está activo.")
        End If
        Return resultado
    End Function

    ' The function returns True if the system reports an Internet connection, 
    ' False if it does not.
    Function IsConnected() As Boolean
        Dim conectado As Boolean
        Dim flags As Integer = 0
        ' CBool turns any nonzero return into True; the flags themselves are not inspected here.
        conectado = CBool(InternetGetConnectedState(flags, 0))
        If conectado = True Then
            If Idioma = "Catala" Then
                Mensaje = "Internet Connectat."
            Else
                Mensaje = "Internet Conectado."
            End If
        Else
            If Idioma = "Catala" Then
                Mensaje = "Internet Desconnectat."
            Else
                Mensaje = "Internet Desconectado."
            End If

        End If
        Return conectado
    End Function

    ' The function returns True if Remote Access Service is installed.
    Function IsRasInstalled() As Boolean
        Dim rasFlag As Int32
        InternetGetConnectedState(rasFlag, 0)
        Dim resultado As Boolean = (rasFlag And RasInstalled) <> 0
        Mensaje = ""
        Return resultado
    End Function

    Function IpValida(ByVal IP As String) As Boolean
        Dim valido As Boolean
        'creamos la expresión regular
        Dim expresion As New Regex("^(([01]?\d\d?|2[0-4]\d|25[0-5])\.){3}([01]?\d\d?|25[0-5]|2[0-4]\d)$")
        valido = False 'inicializamos la variable 'valido'
        'comparamos el parámetro de entrada con la expresion regular
        If expresion.IsMatch(IP) Then
            valido = True 'en caso de ser el formato correcto
        End If
        Return valido 'devolvemos el resultado de la función
    End Function

    ''' <summary>
    ''' Returns the number of ms needed to ping the other host. If the other host is not reachable by ping -1 is returned.
    ''' </summary>
    Public Function GetPingMs(ByRef hostNameOrAddress As String) As Long
        Dim Rt As Long = 0
        Dim pingSender As Ping = New Ping
        Try
            ' -1 comes from a reply other than Success, such as a time out, or from an exception in
            ' Send, such as a host name that cannot be resolved.
            Dim reply As PingReply = pingSender.Send(hostNameOrAddress)
            Rt = IIf(reply.Status = IPStatus.Success, reply.RoundtripTime, -1)
        Catch ex As Exception
            Rt = -1
        End Try
        pingSender.Dispose()
        Return Rt
    End Function

    Public Function Ping(ByVal ip As String) As Boolean
        Try
            ' Exceptions from the ping, for instance with no network available, are reported as
            ' False.
            If My.Computer.Network.Ping(ip) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
            'control desconexiones de la red
        End Try
    End Function

End Class
