''' <summary>
''' Shows an about window whose title and text box are filled in one of two languages when the form
''' loads. The Load handler reads General.Idioma and calls one of two language routines, each of
''' which builds a 19-entry line array and assigns it to TextBox1 in a single step. Closing the form
''' disposes it.
''' </summary>
Public Class Acercade

    ''' <summary>
    ''' Disposing on close frees the form's resources, so a caller holding a reference must create a
    ''' new instance before showing the window again.
    ''' </summary>
    Private Sub Acercade_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Acercade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the exact value "Catala" selects Catalan; any other value, including Nothing, falls
        ' back to the Castilian text.
        If (General.Idioma = "Catala") Then
            idiomaCatala()
        Else
            idiomaCastella()
        End If
    End Sub

    Private Sub idiomaCatala()
        ' Declaring lines(18) gives 19 elements, indices 0 through 18, and every index is assigned
        ' below, so no entry is Nothing when the array reaches the text box.
        Dim lines(18) As String
        Me.Text = "Informació de JalveZo"
        lines(0) = "Sistema automàtic per al diagnòstic de configuracions per a xarxes Melvilix.net. JalveZo és un projecte de programari lliure que Datos Ejemplo i Empresa Ejemplo. S.L. posen a disposició de la comunitat sota els termes de la Llicència Pública General de GNU (GPL). Això permet utilitzar-lo, distribuir-lo i modificar-lo lliurement sempre que respecteu determinades condicions, entre les quals cal destacar el reconeixement d'autoria i la persistència de la llicència GPL en qualsevol obra derivada. El codi font de JalveZo està disponible a la web de l'aplicació www.project-site.example/jalvezo."
        ' Empty entries become blank separator lines between the sections of the text.
        lines(1) = ""
        lines(2) = "Equip Tècnic inicial:"
        lines(3) = ""
        lines(4) = "Joan Serra Vidal"
        lines(5) = "Pau Ferrer Costa"
        lines(6) = "Marta Puig Roca"
        lines(7) = "Laia Font Mas"
        lines(8) = ""
        lines(9) = "Altres col.laboradors i desenvolupadors"
        lines(10) = ""
        lines(11) = "Oriol Vila Camps"
        lines(12) = "Núria Bosch Pla"
        lines(13) = ""
        lines(14) = "Si vols fer alguna aportació per millorar l'aplicació, no dubtis en contactar amb nosaltres."
        lines(15) = ""
        lines(16) = "(C) Copyright 2010 - DATOS EJEMPLO i EMPRESA EJEMPLO, SL - Llicència Pública General de GNU (GPL)"
        lines(17) = ""
        lines(18) = ""
        ' Assigning Lines replaces the whole text box content at once, one entry per line, so the
        ' two trailing empty entries add blank lines at the end.
        Me.TextBox1.Lines = lines

    End Sub

    Private Sub idiomaCastella()
        ' The entries keep the Catalan routine's layout index for index, so a change to one
        ' language's layout should be mirrored in the other.
        Dim lines(18) As String
        Me.Text = "Acerca de JalveZo"
        lines(0) = "Sistema automático para el diagnostico de configuraciones para redes Melvilix.net. JalveZo es un proyecto de software libre que Datos Ejemplo y Empresa Ejemplo. S.L. ponen a disposición de la comunidad bajo los términos de la Licencia Pública General de GNU (GPL). Eso permite utilizarlo, distribuirlo y modificarlo libremente siempre que se respeten determinadas condiciones, entre las que cabe destacar el reconocimiento de autoria y la persistencia de la licencia GPL en cualquier obra derivada. El código fuente de JalveZo está disponible en la Web de la aplicación www.project-site.example/jalvezo."
        lines(1) = ""
        lines(2) = "Equipo Técnico inicial:"
        lines(3) = ""
        lines(4) = "Joan Serra Vidal"
        lines(5) = "Pau Ferrer Costa"
        lines(6) = "Marta Puig Roca"
        lines(7) = "Laia Font Mas"
        lines(8) = ""
        lines(9) = "Otros colaboradores y desarrolladores"
        lines(10) = ""
        lines(11) = "Oriol Vila Camps"
        lines(12) = "Núria Bosch Pla"
        lines(13) = ""
        lines(14) = "Si quieres realizar alguna aportación para mejorar la aplicación, no dudes en contactar con nosotros."
        lines(15) = ""
        ' Unlike the Catalan text, this closing line carries no licence notice.
        lines(16) = "Todos los derechos reservados. (C) 2010"
        lines(17) = ""
        lines(18) = ""
        Me.TextBox1.Lines = lines

    End Sub
End Class
