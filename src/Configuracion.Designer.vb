<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelNodo = New System.Windows.Forms.Label()
        Me.TextBoxNodo = New System.Windows.Forms.TextBox()
        Me.LabelSuperNodo = New System.Windows.Forms.Label()
        Me.TextBoxSuperNodo = New System.Windows.Forms.TextBox()
        Me.LabelProxy = New System.Windows.Forms.Label()
        Me.TextBoxProxy = New System.Windows.Forms.TextBox()
        Me.LabelNomNodo = New System.Windows.Forms.Label()
        Me.TextBoxNomNodo = New System.Windows.Forms.TextBox()
        Me.LabelNomSuperNodo = New System.Windows.Forms.Label()
        Me.TextBoxNomSuperNodo = New System.Windows.Forms.TextBox()
        Me.LabelUsuario = New System.Windows.Forms.Label()
        Me.TextBoxUsuario = New System.Windows.Forms.TextBox()
        Me.LabelPwd = New System.Windows.Forms.Label()
        Me.TextBoxPwd = New System.Windows.Forms.TextBox()
        Me.CheckBoxTraceRoute = New System.Windows.Forms.CheckBox()
        Me.ButtonAceptar = New System.Windows.Forms.Button()
        Me.ButtonCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelNodo
        '
        Me.LabelNodo.AutoSize = True
        Me.LabelNodo.Location = New System.Drawing.Point(12, 18)
        Me.LabelNodo.Name = "LabelNodo"
        Me.LabelNodo.TabIndex = 0
        '
        'TextBoxNodo
        '
        Me.TextBoxNodo.Location = New System.Drawing.Point(170, 15)
        Me.TextBoxNodo.Name = "TextBoxNodo"
        Me.TextBoxNodo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxNodo.TabIndex = 1
        '
        'LabelSuperNodo
        '
        Me.LabelSuperNodo.AutoSize = True
        Me.LabelSuperNodo.Location = New System.Drawing.Point(12, 44)
        Me.LabelSuperNodo.Name = "LabelSuperNodo"
        Me.LabelSuperNodo.TabIndex = 2
        '
        'TextBoxSuperNodo
        '
        Me.TextBoxSuperNodo.Location = New System.Drawing.Point(170, 41)
        Me.TextBoxSuperNodo.Name = "TextBoxSuperNodo"
        Me.TextBoxSuperNodo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxSuperNodo.TabIndex = 3
        '
        'LabelProxy
        '
        Me.LabelProxy.AutoSize = True
        Me.LabelProxy.Location = New System.Drawing.Point(12, 70)
        Me.LabelProxy.Name = "LabelProxy"
        Me.LabelProxy.TabIndex = 4
        '
        'TextBoxProxy
        '
        Me.TextBoxProxy.Location = New System.Drawing.Point(170, 67)
        Me.TextBoxProxy.Name = "TextBoxProxy"
        Me.TextBoxProxy.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxProxy.TabIndex = 5
        '
        'LabelNomNodo
        '
        Me.LabelNomNodo.AutoSize = True
        Me.LabelNomNodo.Location = New System.Drawing.Point(12, 96)
        Me.LabelNomNodo.Name = "LabelNomNodo"
        Me.LabelNomNodo.TabIndex = 6
        '
        'TextBoxNomNodo
        '
        Me.TextBoxNomNodo.Location = New System.Drawing.Point(170, 93)
        Me.TextBoxNomNodo.Name = "TextBoxNomNodo"
        Me.TextBoxNomNodo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxNomNodo.TabIndex = 7
        '
        'LabelNomSuperNodo
        '
        Me.LabelNomSuperNodo.AutoSize = True
        Me.LabelNomSuperNodo.Location = New System.Drawing.Point(12, 122)
        Me.LabelNomSuperNodo.Name = "LabelNomSuperNodo"
        Me.LabelNomSuperNodo.TabIndex = 8
        '
        'TextBoxNomSuperNodo
        '
        Me.TextBoxNomSuperNodo.Location = New System.Drawing.Point(170, 119)
        Me.TextBoxNomSuperNodo.Name = "TextBoxNomSuperNodo"
        Me.TextBoxNomSuperNodo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxNomSuperNodo.TabIndex = 9
        '
        'LabelUsuario
        '
        Me.LabelUsuario.AutoSize = True
        Me.LabelUsuario.Location = New System.Drawing.Point(12, 148)
        Me.LabelUsuario.Name = "LabelUsuario"
        Me.LabelUsuario.TabIndex = 10
        '
        'TextBoxUsuario
        '
        Me.TextBoxUsuario.Location = New System.Drawing.Point(170, 145)
        Me.TextBoxUsuario.Name = "TextBoxUsuario"
        Me.TextBoxUsuario.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxUsuario.TabIndex = 11
        '
        'LabelPwd
        '
        Me.LabelPwd.AutoSize = True
        Me.LabelPwd.Location = New System.Drawing.Point(12, 174)
        Me.LabelPwd.Name = "LabelPwd"
        Me.LabelPwd.TabIndex = 12
        '
        'TextBoxPwd
        '
        Me.TextBoxPwd.Location = New System.Drawing.Point(170, 171)
        Me.TextBoxPwd.Name = "TextBoxPwd"
        Me.TextBoxPwd.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxPwd.TabIndex = 13
        Me.TextBoxPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'CheckBoxTraceRoute
        '
        Me.CheckBoxTraceRoute.AutoSize = True
        Me.CheckBoxTraceRoute.Location = New System.Drawing.Point(12, 197)
        Me.CheckBoxTraceRoute.Name = "CheckBoxTraceRoute"
        Me.CheckBoxTraceRoute.TabIndex = 14
        Me.CheckBoxTraceRoute.UseVisualStyleBackColor = True
        '
        'ButtonAceptar
        '
        Me.ButtonAceptar.Location = New System.Drawing.Point(164, 227)
        Me.ButtonAceptar.Name = "ButtonAceptar"
        Me.ButtonAceptar.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAceptar.TabIndex = 15
        Me.ButtonAceptar.UseVisualStyleBackColor = True
        '
        'ButtonCancelar
        '
        Me.ButtonCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancelar.Location = New System.Drawing.Point(245, 227)
        Me.ButtonCancelar.Name = "ButtonCancelar"
        Me.ButtonCancelar.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancelar.TabIndex = 16
        Me.ButtonCancelar.UseVisualStyleBackColor = True
        '
        'Configuracion
        '
        Me.AcceptButton = Me.ButtonAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancelar
        Me.ClientSize = New System.Drawing.Size(332, 262)
        Me.Controls.Add(Me.LabelNodo)
        Me.Controls.Add(Me.TextBoxNodo)
        Me.Controls.Add(Me.LabelSuperNodo)
        Me.Controls.Add(Me.TextBoxSuperNodo)
        Me.Controls.Add(Me.LabelProxy)
        Me.Controls.Add(Me.TextBoxProxy)
        Me.Controls.Add(Me.LabelNomNodo)
        Me.Controls.Add(Me.TextBoxNomNodo)
        Me.Controls.Add(Me.LabelNomSuperNodo)
        Me.Controls.Add(Me.TextBoxNomSuperNodo)
        Me.Controls.Add(Me.LabelUsuario)
        Me.Controls.Add(Me.TextBoxUsuario)
        Me.Controls.Add(Me.LabelPwd)
        Me.Controls.Add(Me.TextBoxPwd)
        Me.Controls.Add(Me.CheckBoxTraceRoute)
        Me.Controls.Add(Me.ButtonAceptar)
        Me.Controls.Add(Me.ButtonCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configuracion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelNodo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNodo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSuperNodo As System.Windows.Forms.Label
    Friend WithEvents TextBoxSuperNodo As System.Windows.Forms.TextBox
    Friend WithEvents LabelProxy As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxy As System.Windows.Forms.TextBox
    Friend WithEvents LabelNomNodo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNomNodo As System.Windows.Forms.TextBox
    Friend WithEvents LabelNomSuperNodo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNomSuperNodo As System.Windows.Forms.TextBox
    Friend WithEvents LabelUsuario As System.Windows.Forms.Label
    Friend WithEvents TextBoxUsuario As System.Windows.Forms.TextBox
    Friend WithEvents LabelPwd As System.Windows.Forms.Label
    Friend WithEvents TextBoxPwd As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxTraceRoute As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonAceptar As System.Windows.Forms.Button
    Friend WithEvents ButtonCancelar As System.Windows.Forms.Button
End Class
