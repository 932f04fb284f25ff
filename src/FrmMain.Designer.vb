<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.CbDL9 = New System.Windows.Forms.CheckBox()
        Me.cbDL10 = New System.Windows.Forms.CheckBox()
        Me.cbDL11 = New System.Windows.Forms.CheckBox()
        Me.cbDL12 = New System.Windows.Forms.CheckBox()
        Me.BtnInstall = New System.Windows.Forms.Button()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Pb1 = New System.Windows.Forms.PictureBox()
        Me.Pb2 = New System.Windows.Forms.PictureBox()
        Me.Pb3 = New System.Windows.Forms.PictureBox()
        Me.Pb4 = New System.Windows.Forms.PictureBox()
        Me.Pb11 = New System.Windows.Forms.PictureBox()
        Me.Pb21 = New System.Windows.Forms.PictureBox()
        Me.Pb31 = New System.Windows.Forms.PictureBox()
        Me.Pb41 = New System.Windows.Forms.PictureBox()
        Me.cbDL13 = New System.Windows.Forms.CheckBox()
        Me.Pb51 = New System.Windows.Forms.PictureBox()
        Me.Pb5 = New System.Windows.Forms.PictureBox()
        CType(Me.Pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(54, 18)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(318, 36)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Please select your current DasyLab version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             (Multiple cho" & _
    "ice possible)"
        '
        'CbDL9
        '
        Me.CbDL9.AutoSize = True
        Me.CbDL9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDL9.Location = New System.Drawing.Point(58, 127)
        Me.CbDL9.Name = "CbDL9"
        Me.CbDL9.Size = New System.Drawing.Size(86, 17)
        Me.CbDL9.TabIndex = 1
        Me.CbDL9.Text = "DasyLab 9"
        Me.CbDL9.UseVisualStyleBackColor = True
        '
        'cbDL10
        '
        Me.cbDL10.AutoSize = True
        Me.cbDL10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDL10.Location = New System.Drawing.Point(57, 152)
        Me.cbDL10.Name = "cbDL10"
        Me.cbDL10.Size = New System.Drawing.Size(93, 17)
        Me.cbDL10.TabIndex = 2
        Me.cbDL10.Text = "DasyLab 10"
        Me.cbDL10.UseVisualStyleBackColor = True
        '
        'cbDL11
        '
        Me.cbDL11.AutoSize = True
        Me.cbDL11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDL11.Location = New System.Drawing.Point(57, 179)
        Me.cbDL11.Name = "cbDL11"
        Me.cbDL11.Size = New System.Drawing.Size(93, 17)
        Me.cbDL11.TabIndex = 3
        Me.cbDL11.Text = "DasyLab 11"
        Me.cbDL11.UseVisualStyleBackColor = True
        '
        'cbDL12
        '
        Me.cbDL12.AutoSize = True
        Me.cbDL12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDL12.Location = New System.Drawing.Point(208, 127)
        Me.cbDL12.Name = "cbDL12"
        Me.cbDL12.Size = New System.Drawing.Size(93, 17)
        Me.cbDL12.TabIndex = 4
        Me.cbDL12.Text = "DasyLab 12"
        Me.cbDL12.UseVisualStyleBackColor = True
        '
        'BtnInstall
        '
        Me.BtnInstall.Location = New System.Drawing.Point(287, 179)
        Me.BtnInstall.Name = "BtnInstall"
        Me.BtnInstall.Size = New System.Drawing.Size(75, 23)
        Me.BtnInstall.TabIndex = 6
        Me.BtnInstall.Text = "Install"
        Me.BtnInstall.UseVisualStyleBackColor = True
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(38, 54)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(361, 65)
        Me.lblNote.TabIndex = 5
        Me.lblNote.Text = resources.GetString("lblNote.Text")
        '
        'Pb1
        '
        Me.Pb1.Image = CType(resources.GetObject("Pb1.Image"), System.Drawing.Image)
        Me.Pb1.Location = New System.Drawing.Point(159, 122)
        Me.Pb1.Name = "Pb1"
        Me.Pb1.Size = New System.Drawing.Size(21, 21)
        Me.Pb1.TabIndex = 8
        Me.Pb1.TabStop = False
        '
        'Pb2
        '
        Me.Pb2.Image = CType(resources.GetObject("Pb2.Image"), System.Drawing.Image)
        Me.Pb2.Location = New System.Drawing.Point(159, 148)
        Me.Pb2.Name = "Pb2"
        Me.Pb2.Size = New System.Drawing.Size(21, 21)
        Me.Pb2.TabIndex = 9
        Me.Pb2.TabStop = False
        '
        'Pb3
        '
        Me.Pb3.Image = CType(resources.GetObject("Pb3.Image"), System.Drawing.Image)
        Me.Pb3.Location = New System.Drawing.Point(159, 175)
        Me.Pb3.Name = "Pb3"
        Me.Pb3.Size = New System.Drawing.Size(21, 21)
        Me.Pb3.TabIndex = 10
        Me.Pb3.TabStop = False
        '
        'Pb4
        '
        Me.Pb4.Image = CType(resources.GetObject("Pb4.Image"), System.Drawing.Image)
        Me.Pb4.Location = New System.Drawing.Point(312, 122)
        Me.Pb4.Name = "Pb4"
        Me.Pb4.Size = New System.Drawing.Size(21, 21)
        Me.Pb4.TabIndex = 11
        Me.Pb4.TabStop = False
        '
        'Pb11
        '
        Me.Pb11.Image = CType(resources.GetObject("Pb11.Image"), System.Drawing.Image)
        Me.Pb11.Location = New System.Drawing.Point(159, 123)
        Me.Pb11.Name = "Pb11"
        Me.Pb11.Size = New System.Drawing.Size(21, 21)
        Me.Pb11.TabIndex = 12
        Me.Pb11.TabStop = False
        '
        'Pb21
        '
        Me.Pb21.Image = CType(resources.GetObject("Pb21.Image"), System.Drawing.Image)
        Me.Pb21.Location = New System.Drawing.Point(159, 148)
        Me.Pb21.Name = "Pb21"
        Me.Pb21.Size = New System.Drawing.Size(21, 21)
        Me.Pb21.TabIndex = 13
        Me.Pb21.TabStop = False
        '
        'Pb31
        '
        Me.Pb31.Image = CType(resources.GetObject("Pb31.Image"), System.Drawing.Image)
        Me.Pb31.Location = New System.Drawing.Point(159, 175)
        Me.Pb31.Name = "Pb31"
        Me.Pb31.Size = New System.Drawing.Size(21, 21)
        Me.Pb31.TabIndex = 14
        Me.Pb31.TabStop = False
        '
        'Pb41
        '
        Me.Pb41.Image = CType(resources.GetObject("Pb41.Image"), System.Drawing.Image)
        Me.Pb41.Location = New System.Drawing.Point(312, 121)
        Me.Pb41.Name = "Pb41"
        Me.Pb41.Size = New System.Drawing.Size(21, 21)
        Me.Pb41.TabIndex = 15
        Me.Pb41.TabStop = False
        '
        'cbDL13
        '
        Me.cbDL13.AutoSize = True
        Me.cbDL13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDL13.Location = New System.Drawing.Point(208, 152)
        Me.cbDL13.Name = "cbDL13"
        Me.cbDL13.Size = New System.Drawing.Size(93, 17)
        Me.cbDL13.TabIndex = 16
        Me.cbDL13.Text = "DasyLab 13"
        Me.cbDL13.UseVisualStyleBackColor = True
        '
        'Pb51
        '
        Me.Pb51.Image = CType(resources.GetObject("Pb51.Image"), System.Drawing.Image)
        Me.Pb51.Location = New System.Drawing.Point(312, 148)
        Me.Pb51.Name = "Pb51"
        Me.Pb51.Size = New System.Drawing.Size(21, 21)
        Me.Pb51.TabIndex = 17
        Me.Pb51.TabStop = False
        '
        'Pb5
        '
        Me.Pb5.Image = CType(resources.GetObject("Pb5.Image"), System.Drawing.Image)
        Me.Pb5.Location = New System.Drawing.Point(312, 148)
        Me.Pb5.Name = "Pb5"
        Me.Pb5.Size = New System.Drawing.Size(21, 21)
        Me.Pb5.TabIndex = 18
        Me.Pb5.TabStop = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 217)
        Me.Controls.Add(Me.Pb51)
        Me.Controls.Add(Me.cbDL13)
        Me.Controls.Add(Me.Pb41)
        Me.Controls.Add(Me.Pb31)
        Me.Controls.Add(Me.Pb21)
        Me.Controls.Add(Me.Pb11)
        Me.Controls.Add(Me.Pb4)
        Me.Controls.Add(Me.Pb3)
        Me.Controls.Add(Me.Pb2)
        Me.Controls.Add(Me.Pb1)
        Me.Controls.Add(Me.BtnInstall)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.cbDL12)
        Me.Controls.Add(Me.cbDL11)
        Me.Controls.Add(Me.cbDL10)
        Me.Controls.Add(Me.CbDL9)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.Pb5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FenriNia Dasylab-Driver Installation"
        CType(Me.Pb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents CbDL9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDL10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDL11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDL12 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnInstall As System.Windows.Forms.Button
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb11 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb21 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb31 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb41 As System.Windows.Forms.PictureBox
    Friend WithEvents cbDL13 As System.Windows.Forms.CheckBox
    Friend WithEvents Pb51 As System.Windows.Forms.PictureBox
    Friend WithEvents Pb5 As System.Windows.Forms.PictureBox

End Class
