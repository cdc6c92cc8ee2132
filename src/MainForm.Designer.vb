<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LoadTimeStamp = New System.Windows.Forms.Button
        Me.SaveCert = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.HashBox = New System.Windows.Forms.TextBox
        Me.HashAlgBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainBox = New System.Windows.Forms.RichTextBox
        Me.FileCompareButton = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.HashFileBox = New System.Windows.Forms.TextBox
        Me.HashFileAlgBox = New System.Windows.Forms.TextBox
        Me.ShowCert = New System.Windows.Forms.Button
        Me.SuccessBox = New System.Windows.Forms.TextBox
        Me.directorioAyuda = New System.Windows.Forms.Label
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VolverAMostrarBienvenidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.AyudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AcercaDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LoadTimeStamp
        '
        Me.LoadTimeStamp.Location = New System.Drawing.Point(18, 27)
        Me.LoadTimeStamp.Name = "LoadTimeStamp"
        Me.LoadTimeStamp.Size = New System.Drawing.Size(120, 40)
        Me.LoadTimeStamp.TabIndex = 2
        Me.LoadTimeStamp.Text = "Cargar Sello de tiempo"
        Me.LoadTimeStamp.UseVisualStyleBackColor = True
        '
        'SaveCert
        '
        Me.SaveCert.Enabled = False
        Me.SaveCert.Location = New System.Drawing.Point(543, 152)
        Me.SaveCert.Name = "SaveCert"
        Me.SaveCert.Size = New System.Drawing.Size(120, 32)
        Me.SaveCert.TabIndex = 4
        Me.SaveCert.Text = "Guardar certificado"
        Me.SaveCert.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Resumen del contenido:"
        '
        'HashBox
        '
        Me.HashBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashBox.Location = New System.Drawing.Point(144, 198)
        Me.HashBox.Name = "HashBox"
        Me.HashBox.ReadOnly = True
        Me.HashBox.Size = New System.Drawing.Size(425, 20)
        Me.HashBox.TabIndex = 6
        '
        'HashAlgBox
        '
        Me.HashAlgBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashAlgBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashAlgBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashAlgBox.Location = New System.Drawing.Point(144, 224)
        Me.HashAlgBox.Name = "HashAlgBox"
        Me.HashAlgBox.ReadOnly = True
        Me.HashAlgBox.Size = New System.Drawing.Size(43, 20)
        Me.HashAlgBox.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Algoritmo de resumen:"
        '
        'DateBox
        '
        Me.DateBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DateBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateBox.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.DateBox.Location = New System.Drawing.Point(144, 160)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ReadOnly = True
        Me.DateBox.Size = New System.Drawing.Size(141, 20)
        Me.DateBox.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Hora del sellado:"
        '
        'MainBox
        '
        Me.MainBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainBox.HideSelection = False
        Me.MainBox.Location = New System.Drawing.Point(144, 27)
        Me.MainBox.Name = "MainBox"
        Me.MainBox.ReadOnly = True
        Me.MainBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.MainBox.Size = New System.Drawing.Size(519, 112)
        Me.MainBox.TabIndex = 8
        Me.MainBox.Text = ""
        '
        'FileCompareButton
        '
        Me.FileCompareButton.Enabled = False
        Me.FileCompareButton.Location = New System.Drawing.Point(575, 226)
        Me.FileCompareButton.Name = "FileCompareButton"
        Me.FileCompareButton.Size = New System.Drawing.Size(88, 48)
        Me.FileCompareButton.TabIndex = 4
        Me.FileCompareButton.Text = "Comparar con archivo"
        Me.FileCompareButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Resumen del archivo:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Algoritmo de resumen:"
        '
        'HashFileBox
        '
        Me.HashFileBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashFileBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashFileBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HashFileBox.Location = New System.Drawing.Point(144, 254)
        Me.HashFileBox.Name = "HashFileBox"
        Me.HashFileBox.ReadOnly = True
        Me.HashFileBox.Size = New System.Drawing.Size(425, 20)
        Me.HashFileBox.TabIndex = 6
        '
        'HashFileAlgBox
        '
        Me.HashFileAlgBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HashFileAlgBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HashFileAlgBox.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.HashFileAlgBox.Location = New System.Drawing.Point(144, 280)
        Me.HashFileAlgBox.Name = "HashFileAlgBox"
        Me.HashFileAlgBox.ReadOnly = True
        Me.HashFileAlgBox.Size = New System.Drawing.Size(43, 20)
        Me.HashFileAlgBox.TabIndex = 7
        '
        'ShowCert
        '
        Me.ShowCert.Enabled = False
        Me.ShowCert.Location = New System.Drawing.Point(396, 152)
        Me.ShowCert.Name = "ShowCert"
        Me.ShowCert.Size = New System.Drawing.Size(120, 32)
        Me.ShowCert.TabIndex = 9
        Me.ShowCert.Text = "Ver Certificado"
        Me.ShowCert.UseVisualStyleBackColor = True
        '
        'SuccessBox
        '
        Me.SuccessBox.BackColor = System.Drawing.SystemColors.Control
        Me.SuccessBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SuccessBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuccessBox.Location = New System.Drawing.Point(176, 316)
        Me.SuccessBox.Multiline = True
        Me.SuccessBox.Name = "SuccessBox"
        Me.SuccessBox.Size = New System.Drawing.Size(408, 60)
        Me.SuccessBox.TabIndex = 6
        '
        'directorioAyuda
        '
        Me.directorioAyuda.AutoSize = True
        Me.directorioAyuda.Location = New System.Drawing.Point(16, 363)
        Me.directorioAyuda.Name = "directorioAyuda"
        Me.directorioAyuda.Size = New System.Drawing.Size(0, 13)
        Me.directorioAyuda.TabIndex = 11
        Me.directorioAyuda.Visible = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.MenuStrip2.AllowMerge = False
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(675, 24)
        Me.MenuStrip2.TabIndex = 12
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VolverAMostrarBienvenidaToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'VolverAMostrarBienvenidaToolStripMenuItem
        '
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Image = Global.CryptoTS.My.Resources.Resources.volver
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Name = "VolverAMostrarBienvenidaToolStripMenuItem"
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.VolverAMostrarBienvenidaToolStripMenuItem.Text = "Volver a mostrar Bienvenida"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Image = Global.CryptoTS.My.Resources.Resources.salir
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem1, Me.ToolStripSeparator2, Me.AcercaDeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(49, 20)
        Me.ToolStripMenuItem2.Text = "Ay&uda"
        '
        'AyudaToolStripMenuItem1
        '
        Me.AyudaToolStripMenuItem1.Image = Global.CryptoTS.My.Resources.Resources.ayuda
        Me.AyudaToolStripMenuItem1.Name = "AyudaToolStripMenuItem1"
        Me.AyudaToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AyudaToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.AyudaToolStripMenuItem1.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(178, 6)
        '
        'AcercaDeToolStripMenuItem
        '
        Me.AcercaDeToolStripMenuItem.Image = Global.CryptoTS.My.Resources.Resources.acercade
        Me.AcercaDeToolStripMenuItem.Name = "AcercaDeToolStripMenuItem"
        Me.AcercaDeToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.AcercaDeToolStripMenuItem.Text = "&Acerca de ElnoLor"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(675, 389)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.directorioAyuda)
        Me.Controls.Add(Me.ShowCert)
        Me.Controls.Add(Me.MainBox)
        Me.Controls.Add(Me.HashFileAlgBox)
        Me.Controls.Add(Me.HashAlgBox)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.SuccessBox)
        Me.Controls.Add(Me.HashFileBox)
        Me.Controls.Add(Me.HashBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FileCompareButton)
        Me.Controls.Add(Me.SaveCert)
        Me.Controls.Add(Me.LoadTimeStamp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ElnoLor"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LoadTimeStamp As System.Windows.Forms.Button
    Friend WithEvents SaveCert As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HashBox As System.Windows.Forms.TextBox
    Friend WithEvents HashAlgBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainBox As System.Windows.Forms.RichTextBox
    Friend WithEvents FileCompareButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HashFileBox As System.Windows.Forms.TextBox
    Friend WithEvents HashFileAlgBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowCert As System.Windows.Forms.Button
    Friend WithEvents SuccessBox As System.Windows.Forms.TextBox
    Public WithEvents directorioAyuda As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolverAMostrarBienvenidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
