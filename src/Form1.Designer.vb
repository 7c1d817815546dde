<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents BioCanvas As System.Windows.Forms.PictureBox
    Friend WithEvents DataC As System.Windows.Forms.DateTimePicker
    Friend WithEvents FechaN As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNombre As System.Windows.Forms.TextBox
    Friend WithEvents BoxEmoc As System.Windows.Forms.CheckBox
    Friend WithEvents BoxMental As System.Windows.Forms.CheckBox
    Friend WithEvents BoxFisic As System.Windows.Forms.CheckBox
    Friend WithEvents BoxIntu As System.Windows.Forms.CheckBox
    Friend WithEvents BoxEst As System.Windows.Forms.CheckBox
    Friend WithEvents BoxEsp As System.Windows.Forms.CheckBox
    Friend WithEvents BoxAutoC As System.Windows.Forms.CheckBox
    Friend WithEvents BoxPasion As System.Windows.Forms.CheckBox
    Friend WithEvents BoxDomini As System.Windows.Forms.CheckBox
    Friend WithEvents BoxSabi As System.Windows.Forms.CheckBox
    Friend WithEvents lbDiasV As System.Windows.Forms.Label
    Private Sub InitializeComponent()
        Me.BioCanvas = New System.Windows.Forms.PictureBox
        Me.DataC = New System.Windows.Forms.DateTimePicker
        Me.FechaN = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbNombre = New System.Windows.Forms.TextBox
        Me.lbDiasV = New System.Windows.Forms.Label
        Me.BoxEmoc = New System.Windows.Forms.CheckBox
        Me.BoxMental = New System.Windows.Forms.CheckBox
        Me.BoxFisic = New System.Windows.Forms.CheckBox
        Me.BoxIntu = New System.Windows.Forms.CheckBox
        Me.BoxEst = New System.Windows.Forms.CheckBox
        Me.BoxEsp = New System.Windows.Forms.CheckBox
        Me.BoxAutoC = New System.Windows.Forms.CheckBox
        Me.BoxPasion = New System.Windows.Forms.CheckBox
        Me.BoxDomini = New System.Windows.Forms.CheckBox
        Me.BoxSabi = New System.Windows.Forms.CheckBox
        CType(Me.BioCanvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BioCanvas
        '
        Me.BioCanvas.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BioCanvas.Location = New System.Drawing.Point(43, 75)
        Me.BioCanvas.Name = "BioCanvas"
        Me.BioCanvas.Size = New System.Drawing.Size(526, 354)
        Me.BioCanvas.TabIndex = 0
        Me.BioCanvas.TabStop = False
        '
        'DataC
        '
        Me.DataC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataC.Location = New System.Drawing.Point(44, 47)
        Me.DataC.MinDate = New Date(1899, 1, 1, 0, 0, 0, 0)
        Me.DataC.Name = "DataC"
        Me.DataC.ShowUpDown = True
        Me.DataC.Size = New System.Drawing.Size(372, 26)
        Me.DataC.TabIndex = 16
        '
        'FechaN
        '
        Me.FechaN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaN.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FechaN.Location = New System.Drawing.Point(151, 13)
        Me.FechaN.MinDate = New Date(1899, 1, 1, 0, 0, 0, 0)
        Me.FechaN.Name = "FechaN"
        Me.FechaN.ShowUpDown = True
        Me.FechaN.Size = New System.Drawing.Size(131, 26)
        Me.FechaN.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(41, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Nascimento em"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(344, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Nome"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbNombre
        '
        Me.tbNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNombre.Location = New System.Drawing.Point(425, 13)
        Me.tbNombre.Name = "tbNombre"
        Me.tbNombre.Size = New System.Drawing.Size(144, 26)
        Me.tbNombre.TabIndex = 20
        '
        'lbDiasV
        '
        Me.lbDiasV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiasV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbDiasV.Location = New System.Drawing.Point(422, 49)
        Me.lbDiasV.Name = "lbDiasV"
        Me.lbDiasV.Size = New System.Drawing.Size(147, 23)
        Me.lbDiasV.TabIndex = 21
        Me.lbDiasV.Text = "Dias vividos"
        Me.lbDiasV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BoxEmoc
        '
        Me.BoxEmoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxEmoc.ForeColor = System.Drawing.Color.Red
        Me.BoxEmoc.Location = New System.Drawing.Point(44, 446)
        Me.BoxEmoc.Name = "BoxEmoc"
        Me.BoxEmoc.Size = New System.Drawing.Size(128, 26)
        Me.BoxEmoc.TabIndex = 3
        Me.BoxEmoc.Text = "Emocional"
        '
        'BoxMental
        '
        Me.BoxMental.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMental.ForeColor = System.Drawing.Color.Green
        Me.BoxMental.Location = New System.Drawing.Point(44, 499)
        Me.BoxMental.Name = "BoxMental"
        Me.BoxMental.Size = New System.Drawing.Size(128, 26)
        Me.BoxMental.TabIndex = 4
        Me.BoxMental.Text = "Mental"
        '
        'BoxFisic
        '
        Me.BoxFisic.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxFisic.ForeColor = System.Drawing.Color.Blue
        Me.BoxFisic.Location = New System.Drawing.Point(44, 472)
        Me.BoxFisic.Name = "BoxFisic"
        Me.BoxFisic.Size = New System.Drawing.Size(128, 26)
        Me.BoxFisic.TabIndex = 5
        Me.BoxFisic.Text = "Fisico"
        '
        'BoxIntu
        '
        Me.BoxIntu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxIntu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BoxIntu.Location = New System.Drawing.Point(222, 446)
        Me.BoxIntu.Name = "BoxIntu"
        Me.BoxIntu.Size = New System.Drawing.Size(149, 24)
        Me.BoxIntu.TabIndex = 8
        Me.BoxIntu.Text = "Intuitivo"
        '
        'BoxEst
        '
        Me.BoxEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxEst.ForeColor = System.Drawing.Color.Aqua
        Me.BoxEst.Location = New System.Drawing.Point(222, 469)
        Me.BoxEst.Name = "BoxEst"
        Me.BoxEst.Size = New System.Drawing.Size(149, 24)
        Me.BoxEst.TabIndex = 9
        Me.BoxEst.Text = "Estetico"
        '
        'BoxEsp
        '
        Me.BoxEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxEsp.ForeColor = System.Drawing.Color.Magenta
        Me.BoxEsp.Location = New System.Drawing.Point(222, 525)
        Me.BoxEsp.Name = "BoxEsp"
        Me.BoxEsp.Size = New System.Drawing.Size(149, 24)
        Me.BoxEsp.TabIndex = 10
        Me.BoxEsp.Text = "Espiritual"
        '
        'BoxAutoC
        '
        Me.BoxAutoC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxAutoC.ForeColor = System.Drawing.Color.Yellow
        Me.BoxAutoC.Location = New System.Drawing.Point(222, 496)
        Me.BoxAutoC.Name = "BoxAutoC"
        Me.BoxAutoC.Size = New System.Drawing.Size(149, 24)
        Me.BoxAutoC.TabIndex = 11
        Me.BoxAutoC.Text = "Auto Consciencia"
        '
        'BoxPasion
        '
        Me.BoxPasion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxPasion.ForeColor = System.Drawing.Color.Salmon
        Me.BoxPasion.Location = New System.Drawing.Point(407, 448)
        Me.BoxPasion.Name = "BoxPasion"
        Me.BoxPasion.Size = New System.Drawing.Size(144, 24)
        Me.BoxPasion.TabIndex = 12
        Me.BoxPasion.Text = "Passional"
        '
        'BoxDomini
        '
        Me.BoxDomini.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxDomini.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.BoxDomini.Location = New System.Drawing.Point(407, 476)
        Me.BoxDomini.Name = "BoxDomini"
        Me.BoxDomini.Size = New System.Drawing.Size(144, 24)
        Me.BoxDomini.TabIndex = 13
        Me.BoxDomini.Text = "Domini"
        '
        'BoxSabi
        '
        Me.BoxSabi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSabi.ForeColor = System.Drawing.Color.Khaki
        Me.BoxSabi.Location = New System.Drawing.Point(407, 500)
        Me.BoxSabi.Name = "BoxSabi"
        Me.BoxSabi.Size = New System.Drawing.Size(144, 24)
        Me.BoxSabi.TabIndex = 14
        Me.BoxSabi.Text = "Sabedoria"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ClientSize = New System.Drawing.Size(597, 555)
        Me.Controls.Add(Me.lbDiasV)
        Me.Controls.Add(Me.tbNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FechaN)
        Me.Controls.Add(Me.DataC)
        Me.Controls.Add(Me.BoxSabi)
        Me.Controls.Add(Me.BoxDomini)
        Me.Controls.Add(Me.BoxPasion)
        Me.Controls.Add(Me.BoxAutoC)
        Me.Controls.Add(Me.BoxEsp)
        Me.Controls.Add(Me.BoxEst)
        Me.Controls.Add(Me.BoxIntu)
        Me.Controls.Add(Me.BoxFisic)
        Me.Controls.Add(Me.BoxMental)
        Me.Controls.Add(Me.BoxEmoc)
        Me.Controls.Add(Me.BioCanvas)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Biorritmos"
        CType(Me.BioCanvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
