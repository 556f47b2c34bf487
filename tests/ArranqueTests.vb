''' <summary>
''' Tests start-up, the configuration dialog, the language flags, the about box and exit by driving
''' the main window through the base class. Arrancar shows the default instance. Dialogo answers the
''' next modal dialog. Avisos collects the message box texts. Dispose puts Config.txt back. Each
''' test checks both the window and the lines of Config.txt, whose index 5 is the language and index
''' 8 the trace route flag.
''' </summary>
Public Class ArranqueTests
    Inherits Programa

    <Fact>
    Sub PrimerArranqueCreaConfigYPideDatos()
        IO.File.Delete(Archivo)
        Dim ventana As Principal = Arrancar()

        ' A missing file is rewritten as the nine default lines, so the next start reads a
        ' complete file.
        Assert.Equal({"", "", "", "", "", "Castellano", "", "", "0"}, IO.File.ReadAllLines(Archivo))
        Assert.True(ventana.LabelInfo.Visible)
        Assert.Equal("FALTAN CONFIGURAR DATOS", ventana.LabelInfo.Text)
        ' Exactly one message box is expected, and only the Castilian text, since the default
        ' language is Castellano.
        Assert.Equal({"Accede al menú Herramientas-Configurar y introduce los datos de configuración."}, Avisos)
    End Sub

    <Fact>
    Sub ArchivoCortoPideLosDatosQueFaltan()
        ' Two lines are fewer than the nine that are read, so this start is expected to behave as
        ' if data were missing, with a single warning.
        IO.File.WriteAllLines(Archivo, {"10.1.1.1", "10.1.1.2"})
        Dim ventana As Principal = Arrancar()

        Assert.Equal("FALTAN CONFIGURAR DATOS", ventana.LabelInfo.Text)
        Assert.Single(Avisos)
    End Sub

    <Fact>
    Sub ConfigurarGuardaLoQueLeeElSiguienteArranque()
        IO.File.Delete(Archivo)
        Dim ventana As Principal = Arrancar()
        ' Dialogo must be set before the click that opens the dialog, because the timer hands the
        ' next modal form to the action and then clears Dialogo.
        Dialogo = Sub(dialogo As Form)
                      Dim configuracion As Configuracion = DirectCast(dialogo, Configuracion)
                      configuracion.TextBoxNodo.Text = "10.1.1.1"
                      configuracion.TextBoxSuperNodo.Text = "10.1.1.2"
                      configuracion.TextBoxProxy.Text = "10.1.1.3"
                      configuracion.TextBoxNomNodo.Text = "Casa"
                      configuracion.TextBoxNomSuperNodo.Text = "Torre"
                      configuracion.TextBoxUsuario.Text = "joan"
                      configuracion.TextBoxPwd.Text = "clau"
                      configuracion.CheckBoxTraceRoute.Checked = True
                      configuracion.ButtonAceptar.PerformClick()
                  End Sub
        ventana.ConfigurarToolStripMenuItem.PerformClick()

        Dim lineas As String() = IO.File.ReadAllLines(Archivo)
        ' Aceptar stores trimmed values in file order, and the language stays Castellano from the
        ' defaults.
        Assert.Equal({"10.1.1.1", "10.1.1.2", "10.1.1.3", "Casa", "Torre", "Castellano", "joan"}, lineas.Take(7))
        Assert.NotEqual("clau", lineas(7))
        Assert.Equal("1", lineas(8))
        Assert.False(ventana.LabelInfo.Visible)

        'Cancel·lar no canvia res
        Dialogo = Sub(dialogo As Form)
                      DirectCast(dialogo, Configuracion).TextBoxNodo.Text = "10.9.9.9"
                      DirectCast(dialogo, Configuracion).ButtonCancelar.PerformClick()
                  End Sub
        ventana.ConfigurarToolStripMenuItem.PerformClick()
        ' The whole file, encoded password included, must stay identical after Cancelar, and the
        ' global must keep the accepted value.
        Assert.Equal(lineas, IO.File.ReadAllLines(Archivo))
        Assert.Equal("10.1.1.1", IPNodo)

        ventana.Close()
        ' Clearing the globals before the next start proves that the values come back from the
        ' file and not from memory.
        IPNodo = "" : IPProxy = "" : pwd = "" : TraceRoute = ""
        Arrancar()
        ' The password returns as "clau", so reading the file decodes what GuardarConfiguracion
        ' encoded.
        Assert.Equal({"10.1.1.1", "10.1.1.3", "joan", "clau", "1"}, {IPNodo, IPProxy, usuario, pwd, TraceRoute})
        Dim mostrado As String() = Nothing
        Dialogo = Sub(dialogo As Form)
                      Dim configuracion As Configuracion = DirectCast(dialogo, Configuracion)
                      mostrado = {configuracion.TextBoxNomSuperNodo.Text, configuracion.TextBoxPwd.Text}
                      configuracion.ButtonCancelar.PerformClick()
                  End Sub
        ' The default instance is used here, because ventana was closed and the new start created
        ' another instance.
        Global.JalveZo.My.MyProject.Forms.Principal.ConfigurarToolStripMenuItem.PerformClick()
        ' The dialog shows the stored values on Load, the password decoded.
        Assert.Equal({"Torre", "clau"}, mostrado)
    End Sub

    <Fact>
    Sub BanderasCambianIdiomaYLoGuardan()
        Configurar("10.1.1.1", "10.1.1.2", "10.1.1.3", "", "")
        Dim ventana As Principal = Arrancar()

        ' Pulsar raises OnClick because a PictureBox has no PerformClick.
        Pulsar(ventana.PictureBoxCatala)
        Assert.Equal({"Eines", "Connexió amb el teu trasto", "Sortir"}, {ventana.HerramientasToolStripMenuItem.Text, ventana.LabelNodo.Text, ventana.SalirToolStripMenuItem.Text})
        Assert.Equal("Catala", IO.File.ReadAllLines(Archivo)(5))

        Pulsar(ventana.PictureBoxEspanish)
        Assert.Equal({"Herramientas", "Conexión con tu Nodo", "Salir"}, {ventana.HerramientasToolStripMenuItem.Text, ventana.LabelNodo.Text, ventana.SalirToolStripMenuItem.Text})
        Assert.Equal("Castellano", IO.File.ReadAllLines(Archivo)(5))
    End Sub

    <Fact>
    Sub AcercaDeEnCadaIdioma()
        Configurar("10.1.1.1", "10.1.1.2", "10.1.1.3", "", "")
        Dim ventana As Principal = Arrancar()
        Dim titulos As New List(Of String)
        ' The same action is assigned twice, because the timer clears Dialogo after each use.
        Dim lectura As Action(Of Form) = Sub(dialogo As Form)
                                             ' Lines(2) is the third line of the about text, which
                                             ' differs by language.
                                             titulos.Add(dialogo.Text & "|" & DirectCast(dialogo, Acercade).TextBox1.Lines(2))
                                             dialogo.Close()
                                         End Sub

        Dialogo = lectura
        ventana.AcercaDeToolStripMenuItem.PerformClick()
        Pulsar(ventana.PictureBoxCatala)
        Dialogo = lectura
        ventana.AcercaDeToolStripMenuItem.PerformClick()

        Assert.Equal({"Acerca de JalveZo|Equipo Técnico inicial:", "Informació de JalveZo|Equip Tècnic inicial:"}, titulos)
    End Sub

    <Fact>
    Sub SalirCierraLaVentana()
        Configurar("10.1.1.1", "10.1.1.2", "10.1.1.3", "", "")
        Dim ventana As Principal = Arrancar()
        ventana.SalirToolStripMenuItem.PerformClick()
        ' Closing the main window disposes it.
        Assert.True(ventana.IsDisposed)
    End Sub
End Class
