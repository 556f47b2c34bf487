''' <summary>
''' Dialog of Herramientas > Configurar. It shows the values read from Config.txt; Aceptar stores
''' them in General and saves them, Cancelar changes nothing.
''' </summary>
Public Class Configuracion

    Private Sub Configuracion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' As in Acercade, every opening gets a new instance, filled with the current values.
        Me.Dispose()
    End Sub

    Private Sub Configuracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Idioma = "Catala" Then
            idiomaCatala()
        Else
            idiomaCastella()
        End If

        TextBoxNodo.Text = IPNodo
        TextBoxSuperNodo.Text = IPSuperNodo
        TextBoxProxy.Text = IPProxy
        TextBoxNomNodo.Text = NomNode
        TextBoxNomSuperNodo.Text = NomSupernode
        TextBoxUsuario.Text = usuario
        TextBoxPwd.Text = pwd
        CheckBoxTraceRoute.Checked = (TraceRoute = "1")
    End Sub

    Private Sub ButtonAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAceptar.Click
        IPNodo = TextBoxNodo.Text.Trim
        IPSuperNodo = TextBoxSuperNodo.Text.Trim
        IPProxy = TextBoxProxy.Text.Trim
        NomNode = TextBoxNomNodo.Text.Trim
        NomSupernode = TextBoxNomSuperNodo.Text.Trim
        usuario = TextBoxUsuario.Text.Trim
        pwd = TextBoxPwd.Text
        TraceRoute = IIf(CheckBoxTraceRoute.Checked, "1", "0")

        GuardarConfiguracion(False)
        Me.Close()
    End Sub

    Private Sub ButtonCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes Config.txt in the line order that Principal.LeerConfiguracion reads, the password
    ''' encoded with TestG.Encripta. With defecto it writes the file of the first start: no
    ''' addresses, names, user or password, Castellano, and no trace route.
    ''' </summary>
    Public Sub GuardarConfiguracion(ByVal defecto As Boolean)
        Dim lineas() As String

        If defecto Then
            lineas = {"", "", "", "", "", "Castellano", "", "", "0"}
        Else
            lineas = {IPNodo, IPSuperNodo, IPProxy, NomNode, NomSupernode, Idioma, usuario, New TestG().Encripta(pwd), TraceRoute}
        End If
        IO.File.WriteAllLines(Carpeta & "\JALVEZO\Config.txt", lineas)
    End Sub

    Private Sub idiomaCatala()
        Me.Text = "Configuració"
        LabelNodo.Text = "IP del teu trasto"
        LabelSuperNodo.Text = "IP del Super Node"
        LabelProxy.Text = "IP del Proxy"
        LabelNomNodo.Text = "Nom del teu trasto"
        LabelNomSuperNodo.Text = "Nom del Super Node"
        LabelUsuario.Text = "Usuari"
        LabelPwd.Text = "Contrasenya"
        CheckBoxTraceRoute.Text = "Traçar la ruta fins el proxy"
        ButtonAceptar.Text = "Acceptar"
        ButtonCancelar.Text = "Cancel·lar"
    End Sub

    Private Sub idiomaCastella()
        Me.Text = "Configuración"
        LabelNodo.Text = "IP de tu Nodo"
        LabelSuperNodo.Text = "IP del Super Nodo"
        LabelProxy.Text = "IP del Proxy"
        LabelNomNodo.Text = "Nombre de tu Nodo"
        LabelNomSuperNodo.Text = "Nombre del Super Nodo"
        LabelUsuario.Text = "Usuario"
        LabelPwd.Text = "Contraseña"
        CheckBoxTraceRoute.Text = "Trazar la ruta hasta el proxy"
        ButtonAceptar.Text = "Aceptar"
        ButtonCancelar.Text = "Cancelar"
    End Sub
End Class
