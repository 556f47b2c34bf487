Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: starts the program's main window as the program does (its default
''' instance), closes the message boxes it opens and keeps their texts, answers its dialogs, and
''' puts Config.txt back as it was before the test.
''' </summary>
Public MustInherit Class Programa
    Implements IDisposable

    Protected Shared ReadOnly Archivo As String = IO.Path.Combine(
        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "JALVEZO", "Config.txt")
    Private ReadOnly copia As String() = If(IO.File.Exists(Archivo), IO.File.ReadAllLines(Archivo), Nothing)

    ''' <summary>Texts of the message boxes closed so far.</summary>
    Protected ReadOnly Avisos As New List(Of String)
    ''' <summary>What to do with the next dialog that opens.</summary>
    Protected Dialogo As Action(Of Form)
    Private WithEvents Reloj As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub Reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Reloj.Tick
        For Each ventana As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If ventana.GetType().Name = "MessageBoxForm" Then
                Avisos.Add(CStr(ventana.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ventana)))
                ventana.Close()
            ElseIf ventana.Modal AndAlso Dialogo IsNot Nothing Then
                Dim accion As Action(Of Form) = Dialogo
                Dialogo = Nothing
                accion(ventana)
            End If
        Next
    End Sub

    ''' <summary>Writes Config.txt with the lines that LeerConfiguracion reads.</summary>
    Protected Shared Sub Configurar(ByVal nodo As String, ByVal superNodo As String, ByVal proxy As String,
                                    ByVal usuario As String, ByVal pwd As String, Optional ByVal traceRoute As String = "0")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Archivo))
        IO.File.WriteAllLines(Archivo, {nodo, superNodo, proxy, "Nodo U", "Super U", "Castellano", usuario, New TestG().Encripta(pwd), traceRoute})
    End Sub

    ''' <summary>
    ''' Starts the main window, as My.Application does. Xvfb has no window manager to activate it,
    ''' so the activation that a desktop gives is raised here.
    ''' </summary>
    Protected Function Arrancar() As Principal
        Dim ventana As Principal = Global.JalveZo.My.MyProject.Forms.Principal
        ventana.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ventana, {EventArgs.Empty})
        Application.DoEvents()
        Return ventana
    End Function

    ''' <summary>A mouse click on a control that has no PerformClick.</summary>
    Protected Shared Sub Pulsar(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
        For Each ventana As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ventana.Close()
        Next
        If copia Is Nothing Then
            IO.File.Delete(Archivo)
        Else
            IO.File.WriteAllLines(Archivo, copia)
        End If
    End Sub
End Class
