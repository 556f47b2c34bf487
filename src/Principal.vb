' Runs a step-by-step connectivity diagnosis from the main window and turns the results into a
' short verdict plus a longer help text. On load it fills a fixed proxy list, makes sure the data
' folder and settings file exist, reads the settings, applies a language and syncs the Firefox
' proxy combo with the browser. ButtonIniciar_Click checks the local network, then pings the node,
' super node and proxy in that order. It stores each outcome in the shared status codes RedActiva,
' NodoActivo, SupernodoActivo and ProxyActivo, then tests web access through a proxy or directly.
' MensajesAyuda reads those codes afterwards, so it must run after the test has set them.
Imports System.Net
Imports System.Net.NetworkInformation

Public Class Principal

    ''' <summary>
    ''' One entry of the proxy list: the address that is pinged and handed to the web test, a flag
    ''' that ComprProxysExtras sets to True only on the copies it puts in listaproxysbons, and the
    ''' name shown in ComboBox1 and used to find the address again.
    ''' </summary>
    Public Structure Proxyes
        Dim ip As String
        Dim comprobat As Boolean
        Dim nom As String
    End Structure

    'Gestor de connexions
    Dim CheckConn As New TestG
    ''' <summary>
    ''' Stays False until the form is first activated, so the ComboBox1 changes made while loading
    ''' (CargarListaProxys and DetectarFirefox setting its text) do not rewrite the Firefox proxy.
    ''' </summary>
    Dim puedeCambiarProxy As Boolean = False
    ''' <summary>
    ''' Fixed list built by CargarListaProxys; its order is both the combo order and the ping order
    ''' in ComprProxysExtras.
    ''' </summary>
    Dim listaproxys As New List(Of Proxyes) 'Llista de proxys
    ''' <summary>
    ''' ComprProxysExtras refills it on every call, including the second call from MensajesAyuda.
    ''' </summary>
    Dim listaproxysbons As New List(Of Proxyes) ' Llista dels proxys que sabem que són correctes
    ''' <summary>
    ''' Set by Aleatorio after each ComprProxysExtras run and only read where that run found at
    ''' least one proxy (ProxyActivo = 2), so the list it indexes is not empty there.
    ''' </summary>
    Dim elNumal As Integer = 0 'Número d'element aleatori triat de la llista de proxys que sabem que estan actius
    ''' <summary>
    ''' Every msg field below is filled by idiomaCatala or idiomaCastella; until one of them runs
    ''' each holds an empty string.
    ''' </summary>
    Dim msgAtecion As String = ""
    Dim msgFaltanDatos As String = ""
    Dim msgProblemasDirectorio As String = ""
    Dim msgProblemesArxiu As String = ""
    Dim msgExtendido1 As String = ""
    Dim msgComprobandoRed As String = ""
    Dim msgNodo As String = ""
    Dim msgSuperNodo As String = ""
    Dim msgConectadoRED As String = ""
    Dim msgNOConectadoRED As String = ""
    Dim msgComprobandoProxy As String = ""
    Dim msgComprobandoInternet As String = ""
    Dim msgDetectarIP As String = ""
    Dim msgComprobandoConexiones As String = ""
    Dim msgConexionNodo As String = ""
    Dim msgNOConexionNodo As String = ""
    Dim msgConexionSuperNodo As String = ""
    Dim msgNOConexionSuperNodo As String = ""
    Dim msgConexionProxy As String = ""
    Dim msgOtrosProxys As String = ""
    Dim msgNOConexionProxy As String = ""
    Dim msgPosibleFalloTroncal As String = ""
    Dim msgCargandoAdaptadores As String = ""
    Dim msgFinTest As String = ""
    Dim msgREDNo As String = ""
    Dim msgEXTREDNo As String = ""
    Dim msgFalloNodo As String = ""
    Dim msgEXTFalloNodo As String = ""
    Dim msgFalloSuperNodo As String = ""
    Dim msgEXTFalloSuperNodo As String = ""
    Dim msgFalloProxy As String = ""
    Dim msgEXTFalloProxy As String = ""
    Dim msgFalloTroncal As String = ""
    Dim msgInfoAvanzada As String = ""
    Dim msgNOAdaptadorRED As String = ""
    Dim msgNumAdaptadores As String = ""
    Dim msgActivo As String = ""
    Dim msgTipoAdaptador As String = ""
    Dim msgDireccionfisica As String = ""
    Dim msgVersioIP As String = ""
    Dim msgDireccion As String = ""
    Dim msgMascara As String = ""
    Dim msgPuerta As String = ""
    Dim msgIPActivas As String = ""
    Dim msgRecordarPuerto As String = ""
    Dim msgProblemesLeerArx As String = ""
    Dim msgSinInfo As String = ""
    Dim msgDetectatFalloProxy As String = ""
    Dim msgImpConectNodo As String = ""
    Dim msgConInt As String = ""
    Dim msgProxySIIntNo1 As String = ""
    Dim msgProxySIIntNo2 As String = ""
    Dim msgProxySIIntNo3 As String = ""
    Dim msgProxyNoIntSi1 As String = ""
    Dim msgProxyNoIntSi2 As String = ""
    Dim msgProxyNoIntNo1 As String = ""
    Dim msgProxyNoIntNo2 As String = ""
    Dim msgProxyNoIntNo3 As String = ""
    Dim msgInternetDirectNo As String = ""
    Dim msgNoInternet As String = ""
    Dim msgFalloInternet As String = ""
    Dim msgUsuarioNoActivo As String = ""
    Dim msgRevisaProxy1 As String = ""
    Dim msgRevisaProxy2 As String = ""
    Dim msgProxyNoInt1 As String = ""
    Dim msgProxyNoInt2 As String = ""
    Dim msgImpConectInternet As String = ""
    Dim msgFaltanDatosProxy As String = ""
    Dim msgEXTFalloTroncal As String = ""
    Dim msgTrazadoRuta As String = ""
    Dim msgProxyOk As String = ""
    Dim msgTodoCorrecto As String = ""
    Dim msgProblConexion As String = ""
    Dim msgFireProxyActiv As String = ""
    Dim msgFireProxyDesactiv As String = ""

    ''' <summary>
    ''' Activated fires each time the window regains focus, but only the first time matters because
    ''' nothing sets the flag back to False.
    ''' </summary>
    Private Sub Principal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'No permitim actualitzar el combobox amb els proxys fins que no tinguem la finestra oberta.
        puedeCambiarProxy = True
    End Sub

    ''' <summary>
    ''' The order of steps matters: the data folder and a default Config.txt must exist before
    ''' LeerConfiguracion reads it, the language can only be picked once Idioma has been read, and
    ''' DetectarFirefox runs after that so its button texts come from the language just loaded.
    ''' </summary>
    Private Sub Principal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelInfo.Text = ""

        ' Filling the combo here happens before the Activated flag is set, so selecting the first
        ' proxy does not touch Firefox.
        CargarListaProxys()

        InicializarSistema()
        LeerConfiguracion()

        ' Any value other than "Catala", including a missing line that leaves Idioma as Nothing,
        ' falls back to Castellano, and the fallback is written into Idioma so it always holds one
        ' of the two names afterwards.
        If Idioma = "Catala" Then
            idiomaCatala()
        Else
            Idioma = "Castellano"
            idiomaCastella()
        End If

        DetectarFirefox()

        ' Any of the three addresses blank means the test cannot run fully; the form is shown
        ' first so the help box opens over a visible window, and the help text asks the user to
        ' complete the configuration.
        If IPNodo.Trim = "" Or IPProxy.Trim = "" Or IPSuperNodo.Trim = "" Then
            LabelInfo.Text = msgFaltanDatos
            MensajeExtendio = msgExtendido1
            Buttonhelp.Visible = True
            LabelInfo.Visible = True
            Me.Show()
            Call Buttonhelp_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Firefox counts as installed when its Profiles folder exists under the roaming application
    ''' data folder; only then is the proxy group enabled and the toggle button set to match the
    ''' browser's current proxy state.
    ''' </summary>
    Private Sub DetectarFirefox()
        'Detectar si tenim Firefox, i si el tenim, configurar-lo correctament
        Dim unproxy As Proxyes = Nothing
        Dim elproxyactual As String = ""

        If IO.Directory.Exists(Environment.GetFolderPath( _
            Environment.SpecialFolder.ApplicationData) & _
            "\Mozilla\Firefox\Profiles\") Then
            'Tinc el firefox
            GroupBoxFirefox.Enabled = True

            ' Button2's text doubles as the toggle state that Button2_Click compares against, so
            ' it must be either msgFireProxyActiv or msgFireProxyDesactiv.
            If IsProxyFirefoxActive() Then
                Button2.Text = msgFireProxyDesactiv
            Else
                Button2.Text = msgFireProxyActiv
            End If

            ' An empty string means Firefox has no proxy set; otherwise the combo moves to the
            ' listed proxy with the same address, and if none matches it keeps its current
            ' selection.
            elproxyactual = ActualFirefoxProxy()
            If elproxyactual <> "" Then
                'Hi ha un proxy configurat, comprobem quin és, i seleccionem aquest en el combobox
                For Each unproxy In listaproxys
                    If unproxy.ip = elproxyactual Then
                        ' Setting the text to an item's name selects that item and raises
                        ' SelectedIndexChanged, but puedeCambiarProxy is still False during load,
                        ' so Firefox is not rewritten.
                        ComboBox1.Text = unproxy.nom
                        Exit For
                    End If

                Next

            End If

        Else
            'No tenim el Firefox
            GroupBoxFirefox.Enabled = False
            ' With the group disabled this text only keeps the button in one of the two states
            ' Button2_Click understands.
            Button2.Text = msgFireProxyDesactiv

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both proxy lists from the fixed entries below and fills ComboBox1 with their names
    ''' in the same order, so each combo name maps back to one address in CambioProxyFirefox.
    ''' </summary>
    Private Sub CargarListaProxys()
        'Introduim manualment la llista de Proxy actius:
        Dim unproxy As Proxyes = Nothing

        'S'esborren les dades de les llistes
        listaproxys.Clear()
        ' listaproxysbons is cleared too because its entries are copies taken from this list by an
        ' earlier check.
        listaproxysbons.Clear()

        'Proxy: Barcelona
        unproxy.ip = "10.138.27.163"
        unproxy.comprobat = False
        unproxy.nom = "Barcelona"
        ' Proxyes is a structure, so Add stores a copy; reusing unproxy for the next entry leaves
        ' the entries already added unchanged.
        listaproxys.Add(unproxy)
        'Proxy: Besalu
        unproxy.ip = "10.139.33.2"
        unproxy.comprobat = False
        unproxy.nom = "Besalu"
        listaproxys.Add(unproxy)
        'Proxy: Castelló de la Plana (CEN)
        unproxy.ip = "10.228.144.163"
        unproxy.comprobat = False
        unproxy.nom = "Castelló de la Plana"
        listaproxys.Add(unproxy)
        'Proxy: Manresa
        unproxy.ip = "10.224.0.229"
        unproxy.comprobat = False
        unproxy.nom = "Manresa"
        listaproxys.Add(unproxy)
        'Proxy: Mataró
        unproxy.ip = "10.139.56.162"
        unproxy.comprobat = False
        unproxy.nom = "Mataró"
        listaproxys.Add(unproxy)
        'Proxy: Montclar
        unproxy.ip = "10.139.197.34"
        unproxy.comprobat = False
        unproxy.nom = "Montclar"
        listaproxys.Add(unproxy)
        'Proxy: Olost
        unproxy.ip = "10.138.120.66"
        unproxy.comprobat = False
        unproxy.nom = "Olost"
        listaproxys.Add(unproxy)
        'Proxy: Olot
        unproxy.ip = "10.139.38.2"
        unproxy.comprobat = False
        unproxy.nom = "Olot"
        listaproxys.Add(unproxy)
        'Proxy: Oris
        unproxy.ip = "10.138.92.69"
        unproxy.comprobat = False
        unproxy.nom = "Oris"
        listaproxys.Add(unproxy)
        'Proxy: Oristà
        unproxy.ip = "10.138.90.98"
        unproxy.comprobat = False
        unproxy.nom = "Oristà"
        listaproxys.Add(unproxy)
        'Proxy: Platja d'Aro
        unproxy.ip = "10.155.2.34"
        unproxy.comprobat = False
        unproxy.nom = "Platja d'Aro"
        listaproxys.Add(unproxy)
        'Proxy: Prats de Lluçanès
        unproxy.ip = "10.138.77.2"
        unproxy.comprobat = False
        unproxy.nom = "Prats de Lluçanès"
        listaproxys.Add(unproxy)
        'Proxy: Ripoll
        unproxy.ip = "10.139.20.3"
        unproxy.comprobat = False
        unproxy.nom = "Ripoll"
        listaproxys.Add(unproxy)
        'Proxy: Sallent
        unproxy.ip = "10.228.12.2"
        unproxy.comprobat = False
        unproxy.nom = "Sallent"
        listaproxys.Add(unproxy)
        'Proxy: Sant Andreu Llavaneres
        unproxy.ip = "10.139.102.2"
        unproxy.comprobat = False
        unproxy.nom = "Sant Andreu Llavaneres"
        listaproxys.Add(unproxy)
        'Proxy: Sant Feliu Sasserra
        unproxy.ip = "10.228.0.83"
        unproxy.comprobat = False
        unproxy.nom = "Sant Feliu Sasserra"
        listaproxys.Add(unproxy)
        'Proxy: Talamanca
        unproxy.ip = "10.228.9.34"
        unproxy.comprobat = False
        unproxy.nom = "Talamanca"
        listaproxys.Add(unproxy)

        ' Cleared first so a repeat call does not list the names twice.
        ComboBox1.Items.Clear()
        'Afegim els noms dels proxys al combobox
        For Each unproxy In listaproxys
            ComboBox1.Items.Add(unproxy.nom)
        Next

        'Seleccionem el primer
        ComboBox1.Text = listaproxys(0).nom



    End Sub

    ''' <summary>
    ''' The data folder is JALVEZO under the common application data folder. Failures are only
    ''' shown, not rethrown. If the file cannot be created, LeerConfiguracion finds nothing and the
    ''' settings stay unread.
    ''' </summary>
    Private Sub InicializarSistema()
        'Establir la carpeta que volem:= C:\Documents and Settings\All Users\Datos de programa
        Carpeta = Environment.GetFolderPath( _
        Environment.SpecialFolder.CommonApplicationData)

        'Comprobem si existeix el directori temporal:
        If Not IO.Directory.Exists(Carpeta & "\JALVEZO") Then
            'No existeix el directori, l'hem de crear
            Try
                IO.Directory.CreateDirectory(Carpeta & "\JALVEZO")                    'Creem el directori
            Catch ex As Exception
                MessageBox.Show(msgProblemasDirectorio, msgAtecion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End If

        'Comprobem si existeix l'arxiu de dades Config.txt, en cas de que no existeixi, l'hem de crear amb la configuració per defecte:
        If Not IO.File.Exists(Carpeta & "\JALVEZO\Config.txt") Then

            'No existeix el fitxer, l'hem de crear amb la configuració per defecte.
            Try
                ' Writes the default settings file through the Configuracion form; it is called
                ' with True here and with False when only the language changes.
                Configuracion.GuardarConfiguracion(True)
            Catch ex As Exception
                MessageBox.Show(msgProblemesArxiu, msgAtecion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' For RedActiva, NodoActivo and SupernodoActivo, 0 means not checked, 1 reachable and 2
    ''' unreachable. ProxyActivo adds 3 when neither the configured proxy nor any other listed proxy
    ''' replies, and 4 when the proxy was skipped because the super node did not reply. Image 0 of
    ''' ImageList1 marks success, 1 failure and 2 the pending state set at the start.
    ''' </summary>
    Private Sub ButtonIniciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIniciar.Click
        Dim frasesSalida As New List(Of String)
        Dim laFrase As String = ""
        Dim Salida As String

        'Desactivem el botó inicial:
        ButtonIniciar.Enabled = False

        ' Any exception stops the remaining checks, adds its message to the list, still appends
        ' the adapter data and skips MensajesAyuda, so that run ends without a verdict.
        Try

            ListBoxMensajes.Items.Clear()
            LabelInfo.ForeColor = Color.Red
            LabelInfo.Text = ""
            LabelInfo.Visible = False
            Buttonhelp.Visible = False
            ' All five indicators are reset to the pending image and repainted now, because the
            ' checks below run on the UI thread and the form would not repaint on its own until
            ' the handler returns.
            PictureRed.BackgroundImage = ImageList1.Images(2)
            PictureNodo.BackgroundImage = ImageList1.Images(2)
            PictureSuperNodo.BackgroundImage = ImageList1.Images(2)
            PictureProxy.BackgroundImage = ImageList1.Images(2)
            PictureInternet.BackgroundImage = ImageList1.Images(2)
            PictureRed.Refresh()
            PictureNodo.Refresh()
            PictureSuperNodo.Refresh()
            PictureProxy.Refresh()
            PictureInternet.Refresh()

            'Valors inicials:
            RedActiva = 0 'Configuració de la Xarxa
            ' Reset so MensajesAyuda never reads results from a previous run; a check that is
            ' skipped leaves its code at 0.
            NodoActivo = 0 'Connexió amb el nodo
            SupernodoActivo = 0 'Connexió amb el Super Nodo
            ProxyActivo = 0 'Connexió amb el Proxy
            InternetActiva = False 'Connexió amb Internet

            ' The bar goes 0, 10, 20, 30, 40 across the steps, gains 10 more when the traceroute
            ' runs, and is forced to 100 at the end.
            ProgressBar1.Value = 0
            ProgressLabel.Text = msgComprobandoRed
            ProgressLabel.Refresh()
            ' These short sleeps only pace the visible progress, and the window does not respond
            ' while they run.
            System.Threading.Thread.Sleep(400)
            ProgressBar1.Value = 10
            ProgressBar1.Refresh()

            ListBoxMensajes.Items.Add(msgNodo & NomNode)
            ListBoxMensajes.Items.Add(msgSuperNodo & NomSupernode)

            ' IsAvailable only reports whether some network interface is up; it says nothing about
            ' whether any of the configured addresses can be reached.
            If My.Computer.Network.IsAvailable Then
                'Tenim connexió a la xarxa
                PictureRed.BackgroundImage = ImageList1.Images(0)
                ListBoxMensajes.Items.Add(msgConectadoRED)
                RedActiva = 1
            Else
                'No tenim connexió a la xarxa
                PictureRed.BackgroundImage = ImageList1.Images(1)
                ListBoxMensajes.Items.Add(msgNOConectadoRED)
                RedActiva = 2
            End If
            ' DoEvents lets pending paint and input messages run between checks so the list and
            ' images update during the test.
            Application.DoEvents()
            System.Threading.Thread.Sleep(400)
            ProgressBar1.Value += 10
            ProgressBar1.Refresh()


            ' GetIPs writes the machine's addresses into the list; its return value is not used
            ' here.
            GetIPs()
            ListBoxMensajes.Refresh()

            ProgressLabel.Text = msgComprobandoConexiones & "1 de 3"
            ProgressLabel.Refresh()
            ProgressBar1.Value += 10
            ProgressBar1.Refresh()
            ListBoxMensajes.Refresh()

            'Cal fer Ping al NODE de la seva zona.
            If IPNodo.Trim <> "" Then
                If CheckConn.Ping(IPNodo) Then
                    PictureNodo.BackgroundImage = ImageList1.Images(0)
                    ListBoxMensajes.Items.Add(msgConexionNodo & IPNodo)
                    NodoActivo = 1
                Else
                    PictureNodo.BackgroundImage = ImageList1.Images(1)
                    ListBoxMensajes.Items.Add(msgNOConexionNodo & IPNodo)
                    NodoActivo = 2
                End If
            End If
            Application.DoEvents()
            ListBoxMensajes.Refresh()

            'Cal fer Ping al SUPERNODE de la zona
            If IPSuperNodo.Trim <> "" Then
                If CheckConn.Ping(IPSuperNodo) Then
                    PictureSuperNodo.BackgroundImage = ImageList1.Images(0)
                    ListBoxMensajes.Items.Add(msgConexionSuperNodo & IPSuperNodo)
                    SupernodoActivo = 1
                Else
                    PictureSuperNodo.BackgroundImage = ImageList1.Images(1)
                    ListBoxMensajes.Items.Add(msgNOConexionSuperNodo & IPSuperNodo)
                    SupernodoActivo = 2
                End If
            End If
            Application.DoEvents()
            ListBoxMensajes.Refresh()

            'Cal fer Ping al PROXY de la zona
            If IPProxy.Trim <> "" Then
                ' The proxy is only pinged when the super node answered; otherwise code 4 is set
                ' without a ping.
                If SupernodoActivo = 1 Then
                    If CheckConn.Ping(IPProxy) Then
                        PictureProxy.BackgroundImage = ImageList1.Images(0)
                        ListBoxMensajes.Items.Add(msgConexionProxy & IPProxy)
                        ProxyActivo = 1
                    Else
                        'Comprobarem si anem a algun dels altres Proxys
                        ProgressLabel.Text = msgOtrosProxys
                        ProgressLabel.Refresh()


                        ' When the configured proxy does not answer, the other listed proxies
                        ' decide between a local proxy fault (2, some answered) and a wider outage
                        ' (3, none answered). This call also refills listaproxysbons and picks
                        ' elNumal, which the web test below relies on.
                        If ComprProxysExtras(True) Then
                            PictureProxy.BackgroundImage = ImageList1.Images(1)
                            ListBoxMensajes.Items.Add(msgNOConexionProxy & IPProxy)
                            ListBoxMensajes.Items.Add(msgDetectatFalloProxy)
                            ProxyActivo = 2
                        Else
                            'Hi ha una fallida de la troncal
                            PictureProxy.BackgroundImage = ImageList1.Images(1)
                            ListBoxMensajes.Items.Add(msgPosibleFalloTroncal)
                            ProxyActivo = 3
                        End If

                    End If
                Else
                    PictureProxy.BackgroundImage = ImageList1.Images(1)
                    ListBoxMensajes.Items.Add(msgImpConectNodo)
                    ProxyActivo = 4
                End If
            End If
            Application.DoEvents()

            ProgressLabel.Text = msgComprobandoConexiones & "2 de 3"
            ProgressLabel.Refresh()
            ProgressBar1.Value += 10
            ProgressBar1.Refresh()
            ListBoxMensajes.Refresh()

            ' The web test only runs when there is a proxy to go through: the configured one for
            ' code 1, or a randomly chosen working one for code 2.
            If ProxyActivo = 1 Or ProxyActivo = 2 Then

                If ProxyActivo = 1 Then
                    ' Comprobando fetches a page through the proxy on port 3128 with the
                    ' configured user and password, so a False here can come from the proxy's
                    ' uplink or from the credentials.
                    InternetActiva = Comprobando(IPProxy, 3128)
                    If InternetActiva Then
                        PictureInternet.BackgroundImage = ImageList1.Images(0)
                        ListBoxMensajes.Items.Add(msgConInt)
                    Else
                        ' The message is split over three list items, each continuing the previous
                        ' sentence.
                        ListBoxMensajes.Items.Add(msgProxySIIntNo1)
                        ListBoxMensajes.Items.Add(msgProxySIIntNo2)
                        ListBoxMensajes.Items.Add(msgProxySIIntNo3)
                        PictureInternet.BackgroundImage = ImageList1.Images(1)
                    End If
                Else
                    ' Code 2 is only set after ComprProxysExtras found at least one proxy, so this
                    ' count is above zero and elNumal points at a real entry.
                    If listaproxysbons.Count > 0 Then
                        InternetActiva = Comprobando( _
                        listaproxysbons(elNumal).ip, 3128)
                        If InternetActiva Then
                            PictureInternet.BackgroundImage = ImageList1.Images(0)
                            ListBoxMensajes.Items.Add(msgProxyNoIntSi1)
                            ListBoxMensajes.Items.Add(msgProxyNoIntSi2 & listaproxysbons(elNumal).ip)
                        Else
                            PictureInternet.BackgroundImage = ImageList1.Images(1)
                            ListBoxMensajes.Items.Add(msgProxyNoIntNo1)
                            ListBoxMensajes.Items.Add(msgProxyNoIntNo2)
                            ListBoxMensajes.Items.Add(msgProxyNoIntNo3)
                        End If

                    End If
                End If

            End If

            ProgressLabel.Text = msgComprobandoConexiones & "3 de 3"
            ProgressLabel.Refresh()
            ListBoxMensajes.Refresh()

            ' Code 0 means no proxy address was configured, so reachability is tested by pinging a
            ' fixed external address without a proxy; a reply sets InternetActiva without any web
            ' request.
            If ProxyActivo = 0 Then
                'Provar connexió a Internet directament:
                If CheckConn.Ping("8.8.8.8") Then
                    InternetActiva = True
                    PictureInternet.BackgroundImage = ImageList1.Images(0)
                    ListBoxMensajes.Items.Add(msgInternetDirectNo)
                Else
                    InternetActiva = False
                    PictureInternet.BackgroundImage = ImageList1.Images(1)
                    ListBoxMensajes.Items.Add(msgNoInternet)
                End If

            End If
            Application.DoEvents()
            ' Codes 3 and 4 leave no proxy to go through, so Internet is marked unreachable
            ' without testing it.
            If ProxyActivo = 3 Or ProxyActivo = 4 Then
                'Aquí si no detectem el proxy no detectem internet
                InternetActiva = False
                PictureInternet.BackgroundImage = ImageList1.Images(1)
                ListBoxMensajes.Items.Add(msgNoInternet)
            End If
            ListBoxMensajes.Refresh()

            ' The route is only traced when the setting read from Config.txt is exactly "1" and
            ' the configured proxy answered its ping.
            If TraceRoute = "1" And ProxyActivo = 1 Then
                'Traçant la ruta...
                ProgressLabel.Text = msgTrazadoRuta
                ProgressLabel.Refresh()
                ProgressBar1.Value += 10
                ProgressBar1.Refresh()
                Salida = CheckConn.Traceroute(IPProxy)

                ListBoxMensajes.Items.Add("")
                ListBoxMensajes.Items.Add("")
                ' The traceroute text is split at line feeds, and each piece has any line feed
                ' left in it removed before it is added to the list.
                frasesSalida = Devolverfrases(Salida, vbLf)

                For Each laFrase In frasesSalida
                    ListBoxMensajes.Items.Add(laFrase.Replace(vbLf, ""))
                Next
                ListBoxMensajes.Refresh()
            End If

            ProgressLabel.Text = msgCargandoAdaptadores
            ProgressLabel.Refresh()
            System.Threading.Thread.Sleep(400)
            ProgressBar1.Value = 100
            ProgressBar1.Refresh()

            ' Adapter details go after the test results, then MensajesAyuda picks the verdict from
            ' the codes set above.
            ObtenerDatosAdaptadores()
            ProgressLabel.Text = msgFinTest
            Call MensajesAyuda()

            'Activem el botó inicial:
            ButtonIniciar.Enabled = True


        Catch ex As Exception
            ListBoxMensajes.Items.Add(ex.Message)
            ProgressBar1.Value = 100
            ProgressBar1.Refresh()
            ' The report still ends with the adapter data even when a check threw.
            ObtenerDatosAdaptadores()
            ProgressLabel.Text = msgFinTest
        End Try

        'Habilitem el botó
        ButtonIniciar.Enabled = True
    End Sub

    ''' <summary>
    ''' Pings every entry of listaproxys in list order and refills listaproxysbons with each one
    ''' that replies. It returns True when at least one replied. The progress text reads "k de
    ''' N", for example "3 de 17" on the third of 17 proxies.
    ''' </summary>
    Private Function ComprProxysExtras(Optional ByVal mostrarmissatge As Boolean = False) As Boolean
        'Aquesta funció comproba si ens podem connectar a altres proxys, 
        'per veure si realment és el proxy que tenim el que falla

        Dim comptador As Integer = 0
        Dim trobat As Boolean = False
        Dim elproxy As New Proxyes
        Dim proxytrobat As New Proxyes

        listaproxysbons.Clear()
        For Each elproxy In listaproxys
            comptador += 1
            If mostrarmissatge Then
                ProgressLabel.Text = msgComprobandoConexiones & comptador.ToString.Trim & " de " & listaproxys.Count.ToString.Trim
            End If
            ' The label is repainted for every entry even when mostrarmissatge is False, so the
            ' silent run from MensajesAyuda keeps showing whatever text was last set.
            ProgressLabel.Refresh()
            ' The configured proxy is skipped because the caller already knows it did not answer;
            ' with the 17 listed entries and IPProxy equal to one of them, at most 16 are pinged.
            If elproxy.ip <> IPProxy Then
                If CheckConn.Ping(elproxy.ip) Then
                    ' proxytrobat is a structure, so each Add stores a separate copy even though
                    ' the same variable is reused.
                    proxytrobat.ip = elproxy.ip
                    proxytrobat.comprobat = True
                    proxytrobat.nom = elproxy.nom
                    listaproxysbons.Add(proxytrobat)
                    trobat = True

                End If
            End If
        Next

        'Buscarem un número aleatori de la llista de proxys que sabem que estan actius
        elNumal = Aleatorio(0, listaproxysbons.Count - 1)
        ' Callers only read elNumal after a True result, when listaproxysbons holds at least one
        ' entry.
        Return trobat
    End Function

    ''' <summary>
    ''' Randomize reseeds from the timer, then (Minimo - Maximo) * Rnd() + Maximo steps down from
    ''' Maximo by a random fraction of the span before CLng rounds it. For Minimo 0 and Maximo 4,
    ''' Rnd() = 0.3 gives 4 - 1.2 = 2.8, which rounds to 3; a midpoint such as 2.5 rounds to the
    ''' even neighbour, 2.
    ''' </summary>
    Private Function Aleatorio(ByVal Minimo As Long, ByVal Maximo As Long) As Long
        Call Randomize()
        Return CLng((Minimo - Maximo) * Rnd() + Maximo)
    End Function

    ''' <summary>
    ''' Checks the status codes in a fixed priority order: network, node, super node, then the proxy
    ''' and Internet cases, then success. detectatError makes the first matching case win, so a node
    ''' failure hides any later proxy message. Each case sets the short LabelInfo text and the
    ''' longer MensajeExtendio that Buttonhelp_Click shows.
    ''' </summary>
    Private Sub MensajesAyuda()
        Dim detectatError As Boolean = False
        LabelInfo.ForeColor = Color.Red
        Dim miarray() As String
        Dim elProxy As New Proxyes

        If RedActiva = 2 Then
            'REVISAR LA CONFIGURACIó de la XARXA
            LabelInfo.Text = msgREDNo
            ' An interface-less or disconnected machine is reported first and blocks every later
            ' case.
            MensajeExtendio = msgEXTREDNo
            detectatError = True
        End If

        If Not detectatError And NodoActivo = 2 Then
            'Fallo en el nodo
            LabelInfo.Text = msgFalloNodo
            MensajeExtendio = msgEXTFalloNodo
            detectatError = True
        End If

        If Not detectatError And SupernodoActivo = 2 Then
            'Fallo en el SUPERnodo
            LabelInfo.Text = msgFalloSuperNodo
            MensajeExtendio = msgEXTFalloSuperNodo
            detectatError = True
        End If

        ' Code 1 without web access: the configured proxy answers pings but does not serve pages,
        ' so the other proxies are pinged again silently to offer alternatives in the help text.
        If ProxyActivo = 1 And Not InternetActiva And Not detectatError Then
            'Fallo en el PROXY
            'Cal buscar altres proxys i posar-los
            ComprProxysExtras(False)
            If listaproxysbons.Count > 0 Then
                ' Join with an empty separator gives: the inactive-user message, a line break, the
                ' review-settings message, two line breaks, then the active proxy list with its
                ' port reminder.
                miarray = {msgUsuarioNoActivo, vbCr, msgRevisaProxy1, vbCr & vbCr, ObtenerProxysActivos()}
                MensajeExtendio = Join(miarray, "")
            Else
                ' With no other proxy answering, the help text only asks the user to review the
                ' settings and gives no list.
                MensajeExtendio = msgUsuarioNoActivo & vbCr & msgRevisaProxy2
            End If
            LabelInfo.Text = msgFalloProxy
            detectatError = True
        End If

        ' Code 2 with web access: elNumal still points at the proxy that served the page in
        ' ButtonIniciar_Click, because ComprProxysExtras only runs again on the code 1 path above.
        If ProxyActivo = 2 And InternetActiva And Not detectatError Then
            'Comentar mensaje diferente al Fallo en el PROXY
            miarray = {msgProxyNoInt1, listaproxysbons(elNumal).ip.Trim(), msgProxyNoInt2, vbCr & vbCr, ObtenerProxysActivos()}
            MensajeExtendio = Join(miarray, "")
            LabelInfo.Text = msgFalloProxy
            detectatError = True
        End If


        If ProxyActivo = 2 And Not InternetActiva And Not detectatError Then
            'Explicar mensaje.
            MensajeExtendio = msgImpConectInternet
            ' Code 2 without Internet: even the working proxy that was tried could not serve a
            ' page, so the help text points at the user account or the wider service.
            LabelInfo.Text = msgFalloInternet
            detectatError = True
        End If

        ' Code 0 without Internet means no proxy was configured and the direct ping failed, so the
        ' user is asked to enter proxy data.
        If ProxyActivo = 0 And Not InternetActiva And Not detectatError Then
            'Explicar mensaje.
            MensajeExtendio = msgFaltanDatosProxy
            LabelInfo.Text = msgFalloInternet
            detectatError = True
        End If

        If ProxyActivo = 3 And Not detectatError Then
            'Explicar mensaje.
            MensajeExtendio = msgEXTFalloTroncal
            LabelInfo.Text = msgFalloTroncal
            detectatError = True
        End If

        ' Success needs no earlier case and all three addresses set. Code 4 never gets a verdict:
        ' it comes from a failed super node, reported above, or from a blank IPSuperNodo, which
        ' this check rejects. Code 0 with a direct connection is rejected here too, since it needs
        ' a blank IPProxy.
        If Not detectatError And ((IPNodo.Trim <> "") And (IPSuperNodo.Trim <> "") And (IPProxy.Trim <> "")) Then
            'Tenim el Proxy activat i actiu, posem un label verd amb el test correcte
            LabelInfo.Text = msgProxyOk
            LabelInfo.ForeColor = Color.Green
            MensajeExtendio = msgTodoCorrecto
            ' detectatError doubles as the show-help flag, so the success text also opens in a
            ' message box.
            detectatError = True
        End If

        If detectatError Then
            LabelInfo.Visible = True
            Buttonhelp.Visible = True
            Call Buttonhelp_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Appends one block per network interface: a numbered description, an underline of "=" one
    ''' character longer than the description, then status, type, MAC, supported IP versions,
    ''' addresses and gateways. A description of 8 characters gets an underline of 9.
    ''' </summary>
    Private Sub ObtenerDatosAdaptadores()
        'Obtener información referente a los adaptadores en el listbox:
        Dim adaptadores() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces

        Dim miProperties As IPInterfaceProperties
        Dim iAdap As NetworkInterface = Nothing
        Dim cont As Integer = 0

        ListBoxMensajes.Items.Add("")
        ListBoxMensajes.Items.Add("")
        ListBoxMensajes.Items.Add("----------------------------------------")
        ListBoxMensajes.Items.Add(msgInfoAvanzada)
        ListBoxMensajes.Items.Add("----------------------------------------")
        ListBoxMensajes.Items.Add("")

        ' A missing or empty interface array gets a single notice instead of the count and blocks.
        If adaptadores Is Nothing OrElse adaptadores.Length < 1 Then
            ListBoxMensajes.Items.Add(msgNOAdaptadorRED)
        Else
            ListBoxMensajes.Items.Add(msgNumAdaptadores & adaptadores.Length.ToString.Trim())
            ListBoxMensajes.Items.Add("")

            For Each iAdap In adaptadores
                miProperties = iAdap.GetIPProperties()
                cont += 1
                ListBoxMensajes.Items.Add(cont.ToString.Trim & " - " & iAdap.Description)
                ListBoxMensajes.Items.Add(String.Empty.PadLeft(iAdap.Description.Length + 1, "="c))
                ' OperationalStatus is compared by its enum name, so only Up prints Sí; Down,
                ' Testing and every other state print No.
                ListBoxMensajes.Items.Add(msgActivo & IIf(iAdap.OperationalStatus.ToString = "Up", "Sí", "No"))
                ListBoxMensajes.Items.Add(msgTipoAdaptador & iAdap.NetworkInterfaceType.ToString())
                ListBoxMensajes.Items.Add(msgDireccionfisica & iAdap.GetPhysicalAddress.ToString())

                Dim versionesIP As String = ""
                ' Builds "IPv4", "IPv6" or "IPv4, IPv6"; the comma is only added after an IPv4
                ' entry, and an interface with neither leaves the text empty.
                If iAdap.Supports(NetworkInterfaceComponent.IPv4) Then
                    versionesIP = "IPv4"
                End If

                If iAdap.Supports(NetworkInterfaceComponent.IPv6) Then
                    If versionesIP.Length > 0 Then
                        versionesIP += ", "
                    End If
                    versionesIP += "IPv6"
                End If

                ListBoxMensajes.Items.Add(msgVersioIP & versionesIP)

                Dim colIpInfo As UnicastIPAddressInformationCollection = miProperties.UnicastAddresses
                If Not colIpInfo Is Nothing Then
                    For Each ipadd As UnicastIPAddressInformation In colIpInfo
                        ' Only addresses that CheckConn.IpValida accepts are listed, each followed
                        ' by its mask when one can be read.
                        If CheckConn.IpValida(ipadd.Address.ToString.Trim) Then
                            ListBoxMensajes.Items.Add(msgDireccion & ipadd.Address.ToString.Trim())
                            Try
                                ' Reading the mask can fail for some addresses, such as IPv6 ones;
                                ' the empty catch then just leaves out the mask line for that
                                ' address.
                                ListBoxMensajes.Items.Add(msgMascara & ipadd.IPv4Mask.ToString.Trim())
                            Catch ex As Exception
                            End Try

                        End If
                    Next ipadd
                End If

                ' Gateways come from a fresh GetIPProperties call, and every gateway is printed
                ' without the IpValida filter applied to the unicast addresses above.
                For Each ipadd As GatewayIPAddressInformation In iAdap.GetIPProperties().GatewayAddresses
                    ListBoxMensajes.Items.Add(msgPuerta & ipadd.Address.ToString())
                Next ipadd
                ListBoxMensajes.Items.Add("")
            Next iAdap
        End If
    End Sub

    ''' <summary>
    ''' Resolves the local host name and writes each resolved address that passes IpValida between
    ''' blank lines in the message list; the list it returns is not filled here.
    ''' </summary>
    Private Function GetIPs() As List(Of String)
        Dim IPsMaquina As New List(Of String)

        Dim Hostname As String = Dns.GetHostName()
        Dim HostEntry As IPHostEntry = Dns.GetHostEntry(Hostname)
        ListBoxMensajes.Items.Add("")
        ListBoxMensajes.Items.Add(msgIPActivas)
        For Each IPAddress As IPAddress In HostEntry.AddressList
            If CheckConn.IpValida(IPAddress.ToString) Then
                ListBoxMensajes.Items.Add(IPAddress.ToString)
            End If

        Next
        ListBoxMensajes.Items.Add("")

        Return IPsMaquina
    End Function

    ''' <summary>
    ''' Copies the lines of the message list to the clipboard as a single text with one item per
    ''' line, so the whole report can be pasted elsewhere.
    ''' </summary>
    Private Sub ButtonPortapapeles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPortapapeles.Click
        Dim listadeips() As String = New String(ListBoxMensajes.Items.Count) {}
        ListBoxMensajes.Items.CopyTo(listadeips, 0)

        Dim GuardarEnClipBoard As String = String.Join(vbNewLine, listadeips)
        Clipboard.SetDataObject(GuardarEnClipBoard)
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same handler as the button; passing Nothing works because that handler never reads
    ''' sender or e.
    ''' </summary>
    Private Sub InciarTestGuifinetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InciarTestGuifinetToolStripMenuItem.Click
        Call ButtonIniciar_Click(Nothing, Nothing)
    End Sub

    Private Sub AcercaDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeToolStripMenuItem.Click
        Acercade.ShowDialog()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the settings form closes; the three addresses are then checked again
    ''' so the warning label and help button match their current values.
    ''' </summary>
    Private Sub ConfigurarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarToolStripMenuItem.Click
        Configuracion.ShowDialog()

        If IPNodo.Trim = "" Or IPProxy.Trim = "" Or IPSuperNodo.Trim = "" Then
            LabelInfo.Text = msgFaltanDatos
            MensajeExtendio = msgExtendido1
            Buttonhelp.Visible = True
            LabelInfo.ForeColor = Color.Red
            LabelInfo.Visible = True
        Else
            Buttonhelp.Visible = False
            LabelInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Config.txt is read by fixed line position: IPNodo, IPSuperNodo, IPProxy, NomNode,
    ''' NomSupernode, Idioma, usuario, the encoded password, then TraceRoute. This order must match
    ''' what Configuracion.GuardarConfiguracion writes. ReadLine returns Nothing at end of file, so
    ''' a shorter file leaves the missing addresses empty and the other missing values as Nothing.
    ''' </summary>
    Private Sub LeerConfiguracion()
        'Comprobamos si existe el archivo:
        Dim archivo As String = Carpeta & "\JALVEZO\Config.txt"
        Dim sr As System.IO.StreamReader
        If IO.File.Exists(archivo) Then
            'Abrimos el archivo
            Try
                sr = IO.File.OpenText(archivo)

                'Leemos las Variables
                IPNodo = sr.ReadLine & ""
                IPSuperNodo = sr.ReadLine & ""
                IPProxy = sr.ReadLine & ""
                NomNode = sr.ReadLine
                NomSupernode = sr.ReadLine
                Idioma = sr.ReadLine
                usuario = sr.ReadLine
                ' The stored password is decoded by CheckConn before use; Comprobando passes the
                ' decoded value as the proxy credential.
                pwd = CheckConn.DesEncripta(sr.ReadLine)
                ' Must hold exactly "1" to enable the route trace in ButtonIniciar_Click.
                TraceRoute = sr.ReadLine

                sr.Close()
                sr.Dispose()
            Catch ex As Exception
                MessageBox.Show(msgProblemesLeerArx, msgAtecion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the long message left by the last check, or a fixed no-information text when it is
    ''' blank; MensajesAyuda and Principal_Load call this directly to open the box without a click.
    ''' </summary>
    Private Sub Buttonhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonhelp.Click
        If MensajeExtendio.Trim <> "" Then
            MessageBox.Show(MensajeExtendio, msgAtecion, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(msgSinInfo, msgAtecion, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Function ObtenerProxysActivos() As String
        'Retorna els nostres proxys actius
        Dim resultado As String = ""
        Dim unproxy As New Proxyes
        For Each unproxy In listaproxysbons
            resultado += unproxy.nom & ": " & unproxy.ip & vbCr
        Next

        If resultado <> "" Then
            resultado += vbCr & vbCr & msgRecordarPuerto
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Applies the language at once, hides the previous verdict together with the missing-data text
    ''' that idiomaCatala puts in LabelInfo, and saves the choice through the same writer used at
    ''' startup, here called with False.
    ''' </summary>
    Private Sub PictureBoxCatala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxCatala.Click
        'Canviar de Idioma
        idiomaCatala()
        Idioma = "Catala"
        LabelInfo.Visible = False
        Buttonhelp.Visible = False

        'Guardar
        Configuracion.GuardarConfiguracion(False)
    End Sub

    ''' <summary>
    ''' Same steps as PictureBoxCatala_Click, with the Castellano texts and name.
    ''' </summary>
    Private Sub PictureBoxEspanish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxEspanish.Click
        'Canviar de Idioma
        idiomaCastella()
        Idioma = "Castellano"
        LabelInfo.Visible = False
        Buttonhelp.Visible = False

        'Guardar
        Configuracion.GuardarConfiguracion(False)
    End Sub

    ''' <summary>
    ''' Sends a request for a fixed page through the given proxy and port with the configured user
    ''' and password. Any exception, such as a timeout, refused connection, failed authentication or
    ''' error status, returns False. Only the response has to arrive; its body stream is opened and
    ''' closed unread.
    ''' </summary>
    Private Function Comprobando(ByVal elproxy As String, ByVal puerto As Integer) As Boolean

        'Funció de prova per accedir des d'un proxy
        Dim GoogleUri As String = "http://www.google.es/index.html"
        Dim resultado As Boolean = False

        Try
            Dim request As WebRequest = WebRequest.Create(GoogleUri)

            Dim milogin As NetworkCredential = New NetworkCredential(usuario, pwd)
            Dim miproxy As New WebProxy(elproxy, puerto)
            miproxy.Credentials = milogin
            request.Proxy = miproxy

            Dim response As WebResponse = request.GetResponse()

            Dim dataStream As IO.Stream = response.GetResponseStream()

            Dim reader As New IO.StreamReader(dataStream)
            reader.Close()
            response.Close()

            resultado = True

        Catch ex As Exception
            resultado = False

        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Only rewrites Firefox once the form has been activated, so selections made during load leave
    ''' the browser settings alone.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'Canviar el proxy del Firefox
        If puedeCambiarProxy Then
            CambioProxyFirefox()
        End If
    End Sub

    ''' <summary>
    ''' The button text is the toggle state: when it reads msgFireProxyDesactiv the proxy is
    ''' switched off, otherwise it is switched on and pointed at the selected proxy. Both languages
    ''' use the same two words, so a language change does not break this comparison.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = msgFireProxyDesactiv Then
            'Desactivar
            DisableProxyFireFox()
            Button2.Text = msgFireProxyActiv
        Else
            'Activar
            If ComboBox1.Text <> "" Then
                EnableProxyFireFox()
                CambioProxyFirefox()
                Button2.Text = msgFireProxyDesactiv
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the address of the proxy named in ComboBox1 and writes it into IPProxy, so the next
    ''' test checks that proxy as well; Firefox always gets port 3128. If no name matches, IPProxy
    ''' keeps its previous value and that value is sent instead.
    ''' </summary>
    Private Sub CambioProxyFirefox()
        'Cambiar el proxy de Firefox
        Dim unproxy As New Proxyes
        For Each unproxy In listaproxys
            If unproxy.nom = ComboBox1.Text Then
                IPProxy = unproxy.ip
                Exit For
            End If
        Next

        If Not IPProxy = "" Then
            ChangeProxyFireFox(IPProxy, "3128")
        End If
    End Sub

    ''' <summary>
    ''' Sets every menu, label and message text to Catalan. It also puts the missing-data warning
    ''' into LabelInfo, so each caller decides whether that label stays visible.
    ''' </summary>
    Private Sub idiomaCatala()
        'S'Estableix el Català com a idioma
        'Menu
        HerramientasToolStripMenuItem.Text = "Eines"
        ConfigurarToolStripMenuItem.Text = "Configurar"
        InciarTestGuifinetToolStripMenuItem.Text = "Inciar Test Melvilix.net"
        SalirToolStripMenuItem.Text = "Sortir"
        AcercaDeToolStripMenuItem.Text = "Informació"

        'Interficie general
        LabelRed.Text = "Configuració de la Xarxa"
        LabelNodo.Text = "Connexió amb el teu trasto"
        LabelSuperNodo.Text = "Connexió amb el Super Node"
        LabelProxy.Text = "Connexió amb el Proxy"
        LabelInternet.Text = "Connexió amb Internet"
        ButtonIniciar.Text = "Iniciar Test" & vbCr & "Melvilix.net"
        Label1.Text = "Informació"
        ProgressLabel.Text = "Progrés"
        ButtonPortapapeles.Text = "Copiar"
        Label2.Text = "(C) Copyright 2010 - BRESCA SISTEMES i GALNEZO, SL - Llicència Pública General de GNU (GPL)"

        'Missatges en el programa.
        msgFaltanDatos = "FALTEN CONFIGURAR DADES"
        LabelInfo.Text = msgFaltanDatos
        msgExtendido1 = "Accedeix al menú Eines-Configurar i introdueix les dades de configuració."
        msgAtecion = "Atenció"
        msgProblemasDirectorio = "Problemes en crear el directori de dades"
        msgProblemesArxiu = "Problemes en crear l'arxiu de dades"
        msgComprobandoRed = "Comprobant connexió a XARXA ..."
        msgNodo = "Trasto: "
        msgSuperNodo = "Super Node: "
        msgConectadoRED = "Equip connectat a una XARXA"
        msgNOConectadoRED = "L'equip no està connectat a la Xarxa"
        msgComprobandoProxy = "Comprobant connexió Proxy ..."
        msgComprobandoInternet = "Comprobant la connexió a Internet ...."
        msgDetectarIP = "Detectant IP..."
        msgComprobandoConexiones = "Comprobant connexions ..."
        msgConexionNodo = "Connexió amb el teu Trasto, establerta a: "
        msgNOConexionNodo = "No s'ha pogut establir connexió amb el teu Trasto: "
        msgConexionSuperNodo = "Connexió amb el Super Node, establerta a: "
        msgNOConexionSuperNodo = "No s'ha pogut establir connexió amb el Super Node: "
        msgConexionProxy = "Connexió amb el Proxy establerta a: "
        msgOtrosProxys = "Comprobant altres proxys ..."
        msgNOConexionProxy = "No s'ha pogut establir connexió amb el Proxy: "
        msgPosibleFalloTroncal = "No s'ha pogut connectar amb cap proxy de Melvilix.net, possible fallada de troncal."
        msgCargandoAdaptadores = "Carregant dades adaptadors ..."
        msgFinTest = "Fi del Test ..."
        msgREDNo = "Sembla que la xarxa no està configurada"
        msgEXTREDNo = "Configura correctament la xarxa o posa't en contacte amb el teu servei tècnic, perquè la configuri!"
        msgFalloNodo = "Fallo en el teu trasto"
        msgEXTFalloNodo = "No es pot establir connexió amb el teu trasto, és possible que estigui avariat, que la configuració de JalveZo sigui incorrecta, o que la configuració de la teva xarxa no sigui la correcta!" & vbCr & vbCr & "Repassa totes les configuracions o posa't en contacte amb un tècnic"
        msgFalloSuperNodo = "Fallo en el Super Node"
        msgEXTFalloSuperNodo = "No es pot establir connexió amb el Super Node, és possible que estigui avariat, que la configuració de JalveZo sigui incorrecta, o que la configuració del teu node no sigui la correcta!" & vbCr & vbCr & "Repassa totes les configuracions o posa't en contacte amb Melvilix.net"
        msgFalloProxy = "Fallo en el Proxy"
        msgEXTFalloProxy = "No es pot establir connexió amb el Proxy establert, és possible que estigui avariat, configura un altre Proxy i comunica-ho a Melvilix.net!" & vbCr & vbCr & "Aquí tens una llista de proxys que ara estan funcionant:" & vbCr
        msgFalloTroncal = "Possible fallida de la troncal, comunica-ho a Melvilix.net!"
        msgInfoAvanzada = "    Informació avançada "
        msgNOAdaptadorRED = "No s'han trobat Adaptadors de xarxa"
        msgNumAdaptadores = "Nombre d'adaptadors: "
        msgActivo = "  Actiu ................................... : "
        msgTipoAdaptador = "  Tipus d'Adaptador .............. : "
        msgDireccionfisica = "  Adreça física (MAC)............ : "
        msgVersioIP = "  versió d'IP............................ : "
        msgDireccion = "  Direcció .............................. : "
        msgMascara = "     Màscara de Subxarxa  ........... : "
        msgPuerta = "     Porta d'enllaç.......................... : "
        msgIPActivas = "Adreça/s IP actives"
        ' The port in this reminder matches the 3128 used by Comprobando and CambioProxyFirefox.
        msgRecordarPuerto = "Recordar port: 3128"
        msgProblemesLeerArx = "Problemes en llegir l'arxiu de dades"
        msgSinInfo = "Sense informació addicional"
        msgDetectatFalloProxy = "S'ha detectat que falla el proxy"
        msgProxyOk = "TEST CORRECTE"
        msgTodoCorrecto = "La prova de connexió ha estat satisfactòria. Si segueixes sense accés a Internet, hauràs de revisar la configuració del proxy del navegador o aplicacions que vulguis utilitzar."
        msgImpConectNodo = "Impossible connectar amb el Proxy, per problemes en el Super Node"
        msgConInt = "Comprobada la connexió amb Internet, s'ha accedit a Google.com"
        msgProxySIIntNo1 = "La connexió amb Internet no s'ha pogut realitzar, possible "
        msgProxySIIntNo2 = " fallada de la connexió a Internet / ADSL del Proxy actual o el teu"
        msgProxySIIntNo3 = " usuari no està actiu."
        msgProxyNoIntSi1 = "Comprobada la connexió amb Internet, s'ha accedit a Google.com,"
        msgProxyNoIntSi2 = " per això s'ha utilitzat un altre proxy, el: "
        msgProxyNoIntNo1 = "No ha estat possible connectar amb Internet ni utilitzant un altre proxy"
        msgProxyNoIntNo2 = " actiu, el teu usuari no està actiu o hi ha una fallada general"
        msgProxyNoIntNo3 = " del servei d'Internet."
        msgInternetDirectNo = "S'ha connectat amb internet directament, sense utilitzar un proxy."
        msgNoInternet = "No ha estat possible connectar amb Internet."
        msgFalloInternet = "NO ES POT ACCEDIR A INTERNET"
        msgUsuarioNoActivo = "La connexió amb Internet no s'ha pogut realitzar, possible fallada de la connexió a Internet / ADSL del Proxy actual, o el teu usuari no està actiu."
        msgRevisaProxy1 = "Revisa les dades introduïdes en la configuració i si cal utilitza algun dels proxys que hem Comprobat que estan actius: "
        msgRevisaProxy2 = "Revisa les dades introduïdes en la configuració"
        msgProxyNoInt1 = "Comprobada la connexió amb Internet, el proxy que tens configurat no permet accedir a Internet, s'ha accedit a Google.com utilitzant un altre proxy, el: "
        msgProxyNoInt2 = ", de manera que has de canviar el proxy actual per un de la següent llista que hem Comprobat que estan actius: "
        msgImpConectInternet = "No ha estat possible connectar amb Internet ni utilitzant un altre proxy actiu, de manera que el teu usuari no està actiu o hi ha una fallada general del servei d'Internet."
        msgFaltanDatosProxy = "No ha estat possible connectar amb Internet, introduïu les dades del servidor proxy en la configuració."
        msgEXTFalloTroncal = "Hem intentat connectar amb diversos proxys federats i ha estat impossible realitzar la connexió, pel que pot existir una fallada greu en la troncal, avisi a Melvilix.net."
        msgTrazadoRuta = "Traçant la ruta ..."
        msgProblConexion = "Problemes en la connexió. Cercant solucions. Espereu"
        ' Button2_Click compares Button2.Text against these two texts, so they must differ from
        ' each other.
        msgFireProxyActiv = "Activar"
        msgFireProxyDesactiv = "Desactivar"
        GroupBoxFirefox.Text = "Configurar Proxy Firefox"

    End Sub

    ''' <summary>
    ''' Sets every menu, label and message text to Spanish, with the same fields and the same
    ''' LabelInfo reset as idiomaCatala, so the two must be kept in step when a text is added.
    ''' </summary>
    Private Sub idiomaCastella()
        'S'Estableix el Castellà com a idioma
        'Menu
        HerramientasToolStripMenuItem.Text = "Herramientas"
        ConfigurarToolStripMenuItem.Text = "Configurar"
        InciarTestGuifinetToolStripMenuItem.Text = "Inciar Test Melvilix.net"
        SalirToolStripMenuItem.Text = "Salir"
        AcercaDeToolStripMenuItem.Text = "Acerca de"

        'Interficie general
        LabelRed.Text = "Configuración de la Red"
        LabelNodo.Text = "Conexión con tu Nodo"
        LabelSuperNodo.Text = "Conexión con el Super Nodo"
        LabelProxy.Text = "Conexión con el Proxy"
        LabelInternet.Text = "Connexión con Internet"
        ButtonIniciar.Text = "Iniciar Test" & vbCr & "Melvilix.net"
        Label1.Text = "Información"
        ProgressLabel.Text = "Progreso"
        ButtonPortapapeles.Text = "Copiar"
        Label2.Text = "(C) Copyright 2010 - BRESCA SISTEMES  y  GALNEZO,S.L - Licencia Pública General de GNU (GPL)"

        'Cambiar los mensajes del programa.
        msgFaltanDatos = "FALTAN CONFIGURAR DATOS"
        LabelInfo.Text = msgFaltanDatos
        msgExtendido1 = "Accede al menú Herramientas-Configurar y introduce los datos de configuración."
        msgAtecion = "Atención"
        msgProblemasDirectorio = "Problemas al crear el directorio de datos"
        msgProblemesArxiu = "Problemas al crear el archivo de datos"
        msgComprobandoRed = "Comprobando conexión a RED..."
        msgNodo = "Nodo: "
        msgSuperNodo = "Super Nodo: "
        msgConectadoRED = "Equipo conectado a una RED"
        msgNOConectadoRED = "Equipo no está conectado a la RED"
        msgComprobandoProxy = "Comprobando conexión Proxy..."
        msgComprobandoInternet = "Comprobando la conexión a Internet..."
        msgDetectarIP = "Detectando IP..."
        msgComprobandoConexiones = "Comprobando conexiones..."
        msgConexionNodo = "Conexión con tu Nodo, establecida en: "
        msgNOConexionNodo = "No se pudo establecer conexión con tu Nodo: "
        msgConexionSuperNodo = "Conexión con el Super Nodo, establecida en: "
        msgNOConexionSuperNodo = "No se pudo establecer conexión con el Super Nodo: "
        msgConexionProxy = "Conexión con el Proxy establecida en: "
        msgOtrosProxys = "Comprobando otros proxys..."
        msgNOConexionProxy = "No se pudo establecer conexión con el Proxy: "
        msgPosibleFalloTroncal = "No se pudo conectar con ningún proxy de Melvilix.net, posible fallo de troncal."
        msgCargandoAdaptadores = "Cargando datos adaptadores..."
        msgFinTest = "Fin del Test..."
        msgREDNo = "Parece que la red no está configurada"
        msgEXTREDNo = "Configura correctamente la red o contacta con tu servicio técnico, para que la configure!"
        msgFalloNodo = "Fallo en tu nodo"
        msgEXTFalloNodo = "No se puede establecer conexión con tu nodo, es posible que esté averiado, que la configuración de JalveZo sea incorrecta, o que la configuración de tu red no sea la correcta!" & vbCr & vbCr & "Repasa todas las configuraciones o ponte en contacto con un técnico"
        msgFalloSuperNodo = "Fallo en el Super Nodo"
        msgEXTFalloSuperNodo = "No se puede establecer conexión con el Super Nodo, es posible que esté averiado, que la configuración de JalveZo sea incorrecta, o que la configuración de tu Nodo no sea la correcta!" & vbCr & vbCr & "Repasa todas las configuraciones o ponte en contacto con Melvilix.net"
        msgFalloProxy = "Fallo en el Proxy"
        msgEXTFalloProxy = "No se puede establecer conexión con el Proxy establecido, es posible que esté averiado, configura otro Proxy y comunicalo a Melvilix.net!" & vbCr & vbCr & "Aquí tienes una lista de proxys que ahora estan funcionando:" & vbCr
        msgFalloTroncal = "Posible fallo de la troncal, comunicalo a Melvilix.net!"
        msgInfoAvanzada = "   Información avanzada "
        msgNOAdaptadorRED = "No se encontraron Adaptadores de Red"
        msgNumAdaptadores = "Numero de adaptadores: "
        msgActivo = "  Activo ................................ : "
        msgTipoAdaptador = "  Tipo de Adaptador ............. : "
        msgDireccionfisica = "  Dirección física (MAC)........ : "
        msgVersioIP = "  versión de IP....................... : "
        msgDireccion = "  Dirección ............................ : "
        msgMascara = "     Mascara de Subred  ................. : "
        msgPuerta = "     Puerta de enlace....................... : "
        msgIPActivas = "Direccion/es IP activas"
        msgRecordarPuerto = "Recordar puerto: 3128"
        msgProblemesLeerArx = "Problemas al leer el archivo de datos"
        msgSinInfo = "Sin información adicional"
        msgDetectatFalloProxy = "Se ha detectado que el proxy falla"
        msgProxyOk = "TEST CORRECTO"
        msgTodoCorrecto = "La prueba de conexión ha sido satisfactoria. Si sigues sin acceso a Internet, deberás revisar la configuración del proxy del navegador o aplicaciones que desees utilizar."
        msgImpConectNodo = "Imposible conectar con el Proxy, por el fallo del Super Nodo"
        msgConInt = "Comprobada la conexión con Internet, se ha accedido a Google.com"
        msgProxySIIntNo1 = "La conexión con internet no se ha podido realizar, posible "
        msgProxySIIntNo2 = " fallo de la conexión a Internet/ADSL del Proxy actual o tu"
        msgProxySIIntNo3 = " usuario no esta activo."
        msgProxyNoIntSi1 = "Comprobada la conexión con Internet, se ha accedido a Google.com,"
        msgProxyNoIntSi2 = " para ello se ha utilizado otro proxy, el: "
        msgProxyNoIntNo1 = "No ha sido posible conectar con Internet ni utilizando otro proxy"
        msgProxyNoIntNo2 = " activo, tu usuario no esta activo o hay un fallo general"
        msgProxyNoIntNo3 = " del servicio de Internet."
        msgInternetDirectNo = "Se ha conectado con internet directamente, sin utilizar un proxy."
        msgNoInternet = "No ha sido posible conectar con Internet."
        msgFalloInternet = "FALLO AL ACCEDER A INTERNET"
        msgUsuarioNoActivo = "La conexión con Internet no se ha podido realizar, posible fallo de la conexión a Internet/ADSL del Proxy actual, o tu usuario no esta activo."
        msgRevisaProxy1 = "Revisa los datos introducidos en la configuración y si es necesario utiliza alguno de los siguientes proxys que hemos comprobado que están activos: "
        msgRevisaProxy2 = "Revisa los datos introducidos en la configuración"
        msgProxyNoInt1 = "Comprobada la conexión con Internet, el proxy que tienes configurado no permite acceder a Internet, se ha accedido a Google.com utilizando otro proxy, el: "
        msgProxyNoInt2 = ", por lo que debes cambiar el proxy actual por uno de la siguiente lista que hemos comprobado que están activos: "
        msgImpConectInternet = "No ha sido posible conectar con Internet ni utilizando otro proxy activo, por lo que tu usuario no esta activo o hay un fallo general del servicio de Internet."
        msgFaltanDatosProxy = "No ha sido posible conectar con Internet, introduzca los datos del proxy en la configuración."
        msgEXTFalloTroncal = "Hemos intentado conectar con varios proxys federados y ha sido imposible realizar la conexión, por lo que puede existir un fallo grave en la troncal, avise a Melvilix.net."
        msgTrazadoRuta = "Trazando la ruta..."
        msgProblConexion = "Problemas en la conexión. Buscando soluciones. Espere"
        msgFireProxyActiv = "Activar"
        msgFireProxyDesactiv = "Desactivar"
        GroupBoxFirefox.Text = "Configurar Proxy Firefox"
    End Sub

End Class
