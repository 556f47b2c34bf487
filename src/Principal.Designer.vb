<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Principal
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principal))
		Me.ButtonIniciar = New System.Windows.Forms.Button()
		Me.ListBoxMensajes = New System.Windows.Forms.ListBox()
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
		Me.ProgressLabel = New System.Windows.Forms.Label()
		Me.ButtonPortapapeles = New System.Windows.Forms.Button()
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.HerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ConfigurarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.InciarTestGuifinetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AcercaDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.LabelInfo = New System.Windows.Forms.Label()
		Me.LabelRed = New System.Windows.Forms.Label()
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.PictureRed = New System.Windows.Forms.PictureBox()
		Me.PictureNodo = New System.Windows.Forms.PictureBox()
		Me.LabelNodo = New System.Windows.Forms.Label()
		Me.PictureSuperNodo = New System.Windows.Forms.PictureBox()
		Me.LabelSuperNodo = New System.Windows.Forms.Label()
		Me.PictureProxy = New System.Windows.Forms.PictureBox()
		Me.LabelProxy = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.PictureInternet = New System.Windows.Forms.PictureBox()
		Me.LabelInternet = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Buttonhelp = New System.Windows.Forms.Button()
		Me.PictureBoxCatala = New System.Windows.Forms.PictureBox()
		Me.PictureBoxEspanish = New System.Windows.Forms.PictureBox()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.ComboBox1 = New System.Windows.Forms.ComboBox()
		Me.GroupBoxFirefox = New System.Windows.Forms.GroupBox()
		Me.MenuStrip1.SuspendLayout()
		CType(Me.PictureRed, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureNodo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureSuperNodo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureProxy, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		CType(Me.PictureInternet, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBoxCatala, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBoxEspanish, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBoxFirefox.SuspendLayout()
		Me.SuspendLayout()
		'
		'ButtonIniciar
		'
		Me.ButtonIniciar.Image = CType(resources.GetObject("ButtonIniciar.Image"), System.Drawing.Image)
		Me.ButtonIniciar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ButtonIniciar.Location = New System.Drawing.Point(273, 67)
		Me.ButtonIniciar.Name = "ButtonIniciar"
		Me.ButtonIniciar.Size = New System.Drawing.Size(111, 58)
		Me.ButtonIniciar.TabIndex = 16
		Me.ButtonIniciar.Text = "Iniciar Test " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Melvilix.net"
		Me.ButtonIniciar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ButtonIniciar.UseVisualStyleBackColor = True
		'
		'ListBoxMensajes
		'
		Me.ListBoxMensajes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.ListBoxMensajes.FormattingEnabled = True
		Me.ListBoxMensajes.Location = New System.Drawing.Point(12, 252)
		Me.ListBoxMensajes.Name = "ListBoxMensajes"
		Me.ListBoxMensajes.Size = New System.Drawing.Size(378, 121)
		Me.ListBoxMensajes.TabIndex = 17
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.ProgressBar1.Location = New System.Drawing.Point(12, 397)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(378, 23)
		Me.ProgressBar1.TabIndex = 18
		'
		'ProgressLabel
		'
		Me.ProgressLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.ProgressLabel.BackColor = System.Drawing.SystemColors.Control
		Me.ProgressLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.ProgressLabel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ProgressLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ProgressLabel.Location = New System.Drawing.Point(12, 377)
		Me.ProgressLabel.Name = "ProgressLabel"
		Me.ProgressLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ProgressLabel.Size = New System.Drawing.Size(297, 17)
		Me.ProgressLabel.TabIndex = 19
		Me.ProgressLabel.Text = "Progreso"
		Me.ProgressLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'ButtonPortapapeles
		'
		Me.ButtonPortapapeles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.ButtonPortapapeles.Image = CType(resources.GetObject("ButtonPortapapeles.Image"), System.Drawing.Image)
		Me.ButtonPortapapeles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ButtonPortapapeles.Location = New System.Drawing.Point(315, 374)
		Me.ButtonPortapapeles.Name = "ButtonPortapapeles"
		Me.ButtonPortapapeles.Size = New System.Drawing.Size(75, 23)
		Me.ButtonPortapapeles.TabIndex = 21
		Me.ButtonPortapapeles.Text = "Copiar"
		Me.ButtonPortapapeles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ButtonPortapapeles.UseVisualStyleBackColor = True
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasToolStripMenuItem, Me.AcercaDeToolStripMenuItem})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(401, 24)
		Me.MenuStrip1.TabIndex = 22
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'HerramientasToolStripMenuItem
		'
		Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurarToolStripMenuItem, Me.InciarTestGuifinetToolStripMenuItem, Me.ToolStripSeparator1, Me.SalirToolStripMenuItem})
		Me.HerramientasToolStripMenuItem.Image = CType(resources.GetObject("HerramientasToolStripMenuItem.Image"), System.Drawing.Image)
		Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
		Me.HerramientasToolStripMenuItem.Size = New System.Drawing.Size(106, 20)
		Me.HerramientasToolStripMenuItem.Text = "Herramientas"
		'
		'ConfigurarToolStripMenuItem
		'
		Me.ConfigurarToolStripMenuItem.Image = CType(resources.GetObject("ConfigurarToolStripMenuItem.Image"), System.Drawing.Image)
		Me.ConfigurarToolStripMenuItem.Name = "ConfigurarToolStripMenuItem"
		Me.ConfigurarToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
		Me.ConfigurarToolStripMenuItem.Text = "Configurar"
		'
		'InciarTestGuifinetToolStripMenuItem
		'
		Me.InciarTestGuifinetToolStripMenuItem.Image = CType(resources.GetObject("InciarTestGuifinetToolStripMenuItem.Image"), System.Drawing.Image)
		Me.InciarTestGuifinetToolStripMenuItem.Name = "InciarTestGuifinetToolStripMenuItem"
		Me.InciarTestGuifinetToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
		Me.InciarTestGuifinetToolStripMenuItem.Text = "Inciar Test Melvilix.net"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
		'
		'SalirToolStripMenuItem
		'
		Me.SalirToolStripMenuItem.Image = CType(resources.GetObject("SalirToolStripMenuItem.Image"), System.Drawing.Image)
		Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
		Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
		Me.SalirToolStripMenuItem.Text = "Salir"
		'
		'AcercaDeToolStripMenuItem
		'
		Me.AcercaDeToolStripMenuItem.Image = CType(resources.GetObject("AcercaDeToolStripMenuItem.Image"), System.Drawing.Image)
		Me.AcercaDeToolStripMenuItem.Name = "AcercaDeToolStripMenuItem"
		Me.AcercaDeToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
		Me.AcercaDeToolStripMenuItem.Text = "Acerca de"
		'
		'Label1
		'
		Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(12, 236)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(54, 12)
		Me.Label1.TabIndex = 23
		Me.Label1.Text = "Información"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'LabelInfo
		'
		Me.LabelInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.LabelInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelInfo.ForeColor = System.Drawing.Color.Red
		Me.LabelInfo.Location = New System.Drawing.Point(72, 231)
		Me.LabelInfo.Name = "LabelInfo"
		Me.LabelInfo.Size = New System.Drawing.Size(292, 18)
		Me.LabelInfo.TabIndex = 24
		Me.LabelInfo.Text = "Información"
		Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.LabelInfo.Visible = False
		'
		'LabelRed
		'
		Me.LabelRed.AutoSize = True
		Me.LabelRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelRed.Location = New System.Drawing.Point(12, 17)
		Me.LabelRed.Name = "LabelRed"
		Me.LabelRed.Size = New System.Drawing.Size(152, 16)
		Me.LabelRed.TabIndex = 25
		Me.LabelRed.Text = "Configuración de la Red"
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "agt_action_success.png")
		Me.ImageList1.Images.SetKeyName(1, "cancel.png")
		Me.ImageList1.Images.SetKeyName(2, "agt_update-product.png")
		Me.ImageList1.Images.SetKeyName(3, "advanced.png")
		Me.ImageList1.Images.SetKeyName(4, "stop_sign.png")
		'
		'PictureRed
		'
		Me.PictureRed.BackgroundImage = CType(resources.GetObject("PictureRed.BackgroundImage"), System.Drawing.Image)
		Me.PictureRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureRed.Location = New System.Drawing.Point(213, 14)
		Me.PictureRed.Name = "PictureRed"
		Me.PictureRed.Size = New System.Drawing.Size(22, 22)
		Me.PictureRed.TabIndex = 26
		Me.PictureRed.TabStop = False
		'
		'PictureNodo
		'
		Me.PictureNodo.BackgroundImage = CType(resources.GetObject("PictureNodo.BackgroundImage"), System.Drawing.Image)
		Me.PictureNodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureNodo.Location = New System.Drawing.Point(213, 40)
		Me.PictureNodo.Name = "PictureNodo"
		Me.PictureNodo.Size = New System.Drawing.Size(22, 22)
		Me.PictureNodo.TabIndex = 28
		Me.PictureNodo.TabStop = False
		'
		'LabelNodo
		'
		Me.LabelNodo.AutoSize = True
		Me.LabelNodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelNodo.Location = New System.Drawing.Point(12, 43)
		Me.LabelNodo.Name = "LabelNodo"
		Me.LabelNodo.Size = New System.Drawing.Size(139, 16)
		Me.LabelNodo.TabIndex = 27
		Me.LabelNodo.Text = "Conexión con tu Nodo"
		'
		'PictureSuperNodo
		'
		Me.PictureSuperNodo.BackgroundImage = CType(resources.GetObject("PictureSuperNodo.BackgroundImage"), System.Drawing.Image)
		Me.PictureSuperNodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureSuperNodo.Location = New System.Drawing.Point(213, 65)
		Me.PictureSuperNodo.Name = "PictureSuperNodo"
		Me.PictureSuperNodo.Size = New System.Drawing.Size(22, 22)
		Me.PictureSuperNodo.TabIndex = 30
		Me.PictureSuperNodo.TabStop = False
		'
		'LabelSuperNodo
		'
		Me.LabelSuperNodo.AutoSize = True
		Me.LabelSuperNodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelSuperNodo.Location = New System.Drawing.Point(12, 68)
		Me.LabelSuperNodo.Name = "LabelSuperNodo"
		Me.LabelSuperNodo.Size = New System.Drawing.Size(179, 16)
		Me.LabelSuperNodo.TabIndex = 29
		Me.LabelSuperNodo.Text = "Conexión con el Super Nodo"
		'
		'PictureProxy
		'
		Me.PictureProxy.BackgroundImage = CType(resources.GetObject("PictureProxy.BackgroundImage"), System.Drawing.Image)
		Me.PictureProxy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureProxy.Location = New System.Drawing.Point(213, 90)
		Me.PictureProxy.Name = "PictureProxy"
		Me.PictureProxy.Size = New System.Drawing.Size(22, 22)
		Me.PictureProxy.TabIndex = 32
		Me.PictureProxy.TabStop = False
		'
		'LabelProxy
		'
		Me.LabelProxy.AutoSize = True
		Me.LabelProxy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelProxy.Location = New System.Drawing.Point(12, 93)
		Me.LabelProxy.Name = "LabelProxy"
		Me.LabelProxy.Size = New System.Drawing.Size(140, 16)
		Me.LabelProxy.TabIndex = 31
		Me.LabelProxy.Text = "Conexión con el Proxy"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.PictureInternet)
		Me.GroupBox1.Controls.Add(Me.LabelInternet)
		Me.GroupBox1.Controls.Add(Me.LabelRed)
		Me.GroupBox1.Controls.Add(Me.PictureRed)
		Me.GroupBox1.Controls.Add(Me.LabelNodo)
		Me.GroupBox1.Controls.Add(Me.PictureProxy)
		Me.GroupBox1.Controls.Add(Me.PictureNodo)
		Me.GroupBox1.Controls.Add(Me.LabelProxy)
		Me.GroupBox1.Controls.Add(Me.LabelSuperNodo)
		Me.GroupBox1.Controls.Add(Me.PictureSuperNodo)
		Me.GroupBox1.Location = New System.Drawing.Point(14, 44)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(246, 147)
		Me.GroupBox1.TabIndex = 35
		Me.GroupBox1.TabStop = False
		'
		'PictureInternet
		'
		Me.PictureInternet.BackgroundImage = CType(resources.GetObject("PictureInternet.BackgroundImage"), System.Drawing.Image)
		Me.PictureInternet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureInternet.Location = New System.Drawing.Point(213, 115)
		Me.PictureInternet.Name = "PictureInternet"
		Me.PictureInternet.Size = New System.Drawing.Size(22, 22)
		Me.PictureInternet.TabIndex = 34
		Me.PictureInternet.TabStop = False
		'
		'LabelInternet
		'
		Me.LabelInternet.AutoSize = True
		Me.LabelInternet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelInternet.Location = New System.Drawing.Point(12, 118)
		Me.LabelInternet.Name = "LabelInternet"
		Me.LabelInternet.Size = New System.Drawing.Size(135, 16)
		Me.LabelInternet.TabIndex = 33
		Me.LabelInternet.Text = "Conexión con Internet"
		'
		'Label2
		'
		Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(12, 423)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(378, 19)
		Me.Label2.TabIndex = 36
		Me.Label2.Text = "(C) Copyright 2010 - BRESCA SISTEMES i GALNEZO, SL - Llicència Pública General de GN" & _
			"U (GPL)"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Buttonhelp
		'
		Me.Buttonhelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Buttonhelp.BackgroundImage = CType(resources.GetObject("Buttonhelp.BackgroundImage"), System.Drawing.Image)
		Me.Buttonhelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Buttonhelp.Location = New System.Drawing.Point(364, 229)
		Me.Buttonhelp.Name = "Buttonhelp"
		Me.Buttonhelp.Size = New System.Drawing.Size(26, 23)
		Me.Buttonhelp.TabIndex = 37
		Me.Buttonhelp.UseVisualStyleBackColor = True
		Me.Buttonhelp.Visible = False
		'
		'PictureBoxCatala
		'
		Me.PictureBoxCatala.BackgroundImage = CType(resources.GetObject("PictureBoxCatala.BackgroundImage"), System.Drawing.Image)
		Me.PictureBoxCatala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.PictureBoxCatala.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBoxCatala.Location = New System.Drawing.Point(335, 27)
		Me.PictureBoxCatala.Name = "PictureBoxCatala"
		Me.PictureBoxCatala.Size = New System.Drawing.Size(25, 25)
		Me.PictureBoxCatala.TabIndex = 38
		Me.PictureBoxCatala.TabStop = False
		'
		'PictureBoxEspanish
		'
		Me.PictureBoxEspanish.BackgroundImage = CType(resources.GetObject("PictureBoxEspanish.BackgroundImage"), System.Drawing.Image)
		Me.PictureBoxEspanish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.PictureBoxEspanish.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBoxEspanish.Location = New System.Drawing.Point(365, 27)
		Me.PictureBoxEspanish.Name = "PictureBoxEspanish"
		Me.PictureBoxEspanish.Size = New System.Drawing.Size(25, 25)
		Me.PictureBoxEspanish.TabIndex = 39
		Me.PictureBoxEspanish.TabStop = False
		'
		'Button2
		'
		Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button2.Location = New System.Drawing.Point(6, 43)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(111, 25)
		Me.Button2.TabIndex = 41
		Me.Button2.Text = "Desactivar"
		Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Button2.UseVisualStyleBackColor = True
		'
		'ComboBox1
		'
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.FormattingEnabled = True
		Me.ComboBox1.Location = New System.Drawing.Point(6, 17)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(111, 20)
		Me.ComboBox1.TabIndex = 42
		'
		'GroupBoxFirefox
		'
		Me.GroupBoxFirefox.Controls.Add(Me.ComboBox1)
		Me.GroupBoxFirefox.Controls.Add(Me.Button2)
		Me.GroupBoxFirefox.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBoxFirefox.Location = New System.Drawing.Point(267, 142)
		Me.GroupBoxFirefox.Name = "GroupBoxFirefox"
		Me.GroupBoxFirefox.Size = New System.Drawing.Size(123, 78)
		Me.GroupBoxFirefox.TabIndex = 43
		Me.GroupBoxFirefox.TabStop = False
		Me.GroupBoxFirefox.Text = "Configurar Proxy Firefox"
		'
		'Principal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(401, 449)
		Me.Controls.Add(Me.GroupBoxFirefox)
		Me.Controls.Add(Me.PictureBoxEspanish)
		Me.Controls.Add(Me.PictureBoxCatala)
		Me.Controls.Add(Me.Buttonhelp)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.LabelInfo)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ButtonPortapapeles)
		Me.Controls.Add(Me.ProgressLabel)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.ListBoxMensajes)
		Me.Controls.Add(Me.ButtonIniciar)
		Me.Controls.Add(Me.MenuStrip1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Principal"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "JalveZo (Free)  v: 2.1.0"
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		CType(Me.PictureRed, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureNodo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureSuperNodo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureProxy, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.PictureInternet, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBoxCatala, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBoxEspanish, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBoxFirefox.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ButtonIniciar As System.Windows.Forms.Button
	Friend WithEvents ListBoxMensajes As System.Windows.Forms.ListBox
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Public WithEvents ProgressLabel As System.Windows.Forms.Label
	Friend WithEvents ButtonPortapapeles As System.Windows.Forms.Button
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
	Friend WithEvents AcercaDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents HerramientasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ConfigurarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents InciarTestGuifinetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents LabelInfo As System.Windows.Forms.Label
	Friend WithEvents LabelRed As System.Windows.Forms.Label
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents PictureRed As System.Windows.Forms.PictureBox
	Friend WithEvents PictureNodo As System.Windows.Forms.PictureBox
	Friend WithEvents LabelNodo As System.Windows.Forms.Label
	Friend WithEvents PictureSuperNodo As System.Windows.Forms.PictureBox
	Friend WithEvents LabelSuperNodo As System.Windows.Forms.Label
	Friend WithEvents PictureProxy As System.Windows.Forms.PictureBox
	Friend WithEvents LabelProxy As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Buttonhelp As System.Windows.Forms.Button
	Friend WithEvents PictureBoxCatala As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBoxEspanish As System.Windows.Forms.PictureBox
	Friend WithEvents PictureInternet As System.Windows.Forms.PictureBox
	Friend WithEvents LabelInternet As System.Windows.Forms.Label
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents GroupBoxFirefox As System.Windows.Forms.GroupBox

End Class
