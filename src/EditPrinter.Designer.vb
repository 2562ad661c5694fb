<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditPrinter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditPrinter))
        Me.WaitLabel = New System.Windows.Forms.Label()
        Me.MP_HELP = New System.Windows.Forms.PictureBox()
        Me.PRREF = New System.Windows.Forms.TextBox()
        Me.PRNO1_L = New System.Windows.Forms.Label()
        Me.PRNO1 = New System.Windows.Forms.TextBox()
        Me.PRFORMS_L = New System.Windows.Forms.Label()
        Me.PRFORMS = New System.Windows.Forms.Label()
        Me.MP_COPYDRI = New System.Windows.Forms.PictureBox()
        Me.PRSTATUS_L = New System.Windows.Forms.Label()
        Me.PRSTATUS = New System.Windows.Forms.Label()
        Me.PND_L = New System.Windows.Forms.Label()
        Me.MP_NEWIP = New System.Windows.Forms.PictureBox()
        Me.IP_L = New System.Windows.Forms.Label()
        Me.IPNO1 = New System.Windows.Forms.TextBox()
        Me.IPNO2 = New System.Windows.Forms.TextBox()
        Me.IPNO3 = New System.Windows.Forms.TextBox()
        Me.IPNO4 = New System.Windows.Forms.TextBox()
        Me.IPDOT1 = New System.Windows.Forms.Label()
        Me.IPDOT2 = New System.Windows.Forms.Label()
        Me.IPDOT3 = New System.Windows.Forms.Label()
        Me.NETPORT_L = New System.Windows.Forms.Label()
        Me.NETPORT = New System.Windows.Forms.TextBox()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MP_HELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MP_COPYDRI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MP_NEWIP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WaitLabel
        '
        Me.WaitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WaitLabel.ForeColor = System.Drawing.Color.DarkGreen
        Me.WaitLabel.Location = New System.Drawing.Point(12, 9)
        Me.WaitLabel.Name = "WaitLabel"
        Me.WaitLabel.Size = New System.Drawing.Size(338, 22)
        Me.WaitLabel.Text = "Printer Details"
        Me.WaitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MP_HELP
        '
        Me.MP_HELP.BackColor = System.Drawing.Color.Transparent
        Me.MP_HELP.Image = CType(resources.GetObject("MP_HELP.Image"), System.Drawing.Image)
        Me.MP_HELP.Location = New System.Drawing.Point(434, 9)
        Me.MP_HELP.Name = "MP_HELP"
        Me.MP_HELP.Size = New System.Drawing.Size(22, 22)
        Me.MP_HELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MP_HELP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MP_HELP, "Show help page")
        '
        'PRREF
        '
        Me.PRREF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PRREF.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRREF.Location = New System.Drawing.Point(366, 7)
        Me.PRREF.Name = "PRREF"
        Me.PRREF.Size = New System.Drawing.Size(34, 24)
        Me.PRREF.Visible = False
        Me.PRREF.TabIndex = 0
        '
        'PRNO1_L
        '
        Me.PRNO1_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRNO1_L.ForeColor = System.Drawing.Color.Black
        Me.PRNO1_L.Location = New System.Drawing.Point(12, 49)
        Me.PRNO1_L.Name = "PRNO1_L"
        Me.PRNO1_L.Size = New System.Drawing.Size(181, 20)
        Me.PRNO1_L.Text = "Printer Number"
        '
        'PRNO1
        '
        Me.PRNO1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PRNO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRNO1.Location = New System.Drawing.Point(200, 46)
        Me.PRNO1.Name = "PRNO1"
        Me.PRNO1.ReadOnly = True
        Me.PRNO1.Size = New System.Drawing.Size(73, 24)
        Me.PRNO1.TabIndex = 1
        '
        'PRFORMS_L
        '
        Me.PRFORMS_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRFORMS_L.ForeColor = System.Drawing.Color.Black
        Me.PRFORMS_L.Location = New System.Drawing.Point(12, 85)
        Me.PRFORMS_L.Name = "PRFORMS_L"
        Me.PRFORMS_L.Size = New System.Drawing.Size(181, 20)
        Me.PRFORMS_L.Text = "Forms Printer"
        '
        'PRFORMS
        '
        Me.PRFORMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PRFORMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRFORMS.ForeColor = System.Drawing.Color.Black
        Me.PRFORMS.Location = New System.Drawing.Point(200, 83)
        Me.PRFORMS.Name = "PRFORMS"
        Me.PRFORMS.Size = New System.Drawing.Size(73, 24)
        Me.PRFORMS.Text = ""
        Me.PRFORMS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MP_COPYDRI
        '
        Me.MP_COPYDRI.BackColor = System.Drawing.Color.Transparent
        Me.MP_COPYDRI.Image = CType(resources.GetObject("MP_COPYDRI.Image"), System.Drawing.Image)
        Me.MP_COPYDRI.Location = New System.Drawing.Point(279, 84)
        Me.MP_COPYDRI.Name = "MP_COPYDRI"
        Me.MP_COPYDRI.Size = New System.Drawing.Size(22, 22)
        Me.MP_COPYDRI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MP_COPYDRI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MP_COPYDRI, "New printer with this printer's driver")
        Me.MP_COPYDRI.Visible = False
        '
        'PRSTATUS_L
        '
        Me.PRSTATUS_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRSTATUS_L.ForeColor = System.Drawing.Color.Black
        Me.PRSTATUS_L.Location = New System.Drawing.Point(12, 121)
        Me.PRSTATUS_L.Name = "PRSTATUS_L"
        Me.PRSTATUS_L.Size = New System.Drawing.Size(181, 20)
        Me.PRSTATUS_L.Text = "Status"
        '
        'PRSTATUS
        '
        Me.PRSTATUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PRSTATUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PRSTATUS.ForeColor = System.Drawing.Color.Black
        Me.PRSTATUS.Location = New System.Drawing.Point(200, 119)
        Me.PRSTATUS.Name = "PRSTATUS"
        Me.PRSTATUS.Size = New System.Drawing.Size(100, 24)
        Me.PRSTATUS.Text = ""
        Me.PRSTATUS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PND_L
        '
        Me.PND_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PND_L.ForeColor = System.Drawing.Color.DarkGreen
        Me.PND_L.Location = New System.Drawing.Point(12, 160)
        Me.PND_L.Name = "PND_L"
        Me.PND_L.Size = New System.Drawing.Size(197, 22)
        Me.PND_L.Text = "Printer Network Details"
        Me.PND_L.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MP_NEWIP
        '
        Me.MP_NEWIP.BackColor = System.Drawing.Color.Transparent
        Me.MP_NEWIP.Image = CType(resources.GetObject("MP_NEWIP.Image"), System.Drawing.Image)
        Me.MP_NEWIP.Location = New System.Drawing.Point(433, 160)
        Me.MP_NEWIP.Name = "MP_NEWIP"
        Me.MP_NEWIP.Size = New System.Drawing.Size(22, 22)
        Me.MP_NEWIP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MP_NEWIP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MP_NEWIP, "Search for free IPs")
        '
        'IP_L
        '
        Me.IP_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP_L.ForeColor = System.Drawing.Color.Black
        Me.IP_L.Location = New System.Drawing.Point(12, 204)
        Me.IP_L.Name = "IP_L"
        Me.IP_L.Size = New System.Drawing.Size(91, 20)
        Me.IP_L.Text = "IP Address"
        '
        'IPNO1
        '
        Me.IPNO1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IPNO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPNO1.Location = New System.Drawing.Point(111, 201)
        Me.IPNO1.Name = "IPNO1"
        Me.IPNO1.Size = New System.Drawing.Size(34, 24)
        Me.IPNO1.TabIndex = 2
        '
        'IPNO2
        '
        Me.IPNO2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IPNO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPNO2.Location = New System.Drawing.Point(175, 201)
        Me.IPNO2.Name = "IPNO2"
        Me.IPNO2.Size = New System.Drawing.Size(34, 24)
        Me.IPNO2.TabIndex = 3
        '
        'IPNO3
        '
        Me.IPNO3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IPNO3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPNO3.Location = New System.Drawing.Point(239, 201)
        Me.IPNO3.Name = "IPNO3"
        Me.IPNO3.Size = New System.Drawing.Size(34, 24)
        Me.IPNO3.TabIndex = 4
        '
        'IPNO4
        '
        Me.IPNO4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IPNO4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPNO4.Location = New System.Drawing.Point(303, 201)
        Me.IPNO4.Name = "IPNO4"
        Me.IPNO4.Size = New System.Drawing.Size(34, 24)
        Me.IPNO4.TabIndex = 5
        '
        'IPDOT1
        '
        Me.IPDOT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT1.ForeColor = System.Drawing.Color.Black
        Me.IPDOT1.Location = New System.Drawing.Point(151, 190)
        Me.IPDOT1.Name = "IPDOT1"
        Me.IPDOT1.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT1.Text = "."
        '
        'IPDOT2
        '
        Me.IPDOT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT2.ForeColor = System.Drawing.Color.Black
        Me.IPDOT2.Location = New System.Drawing.Point(215, 190)
        Me.IPDOT2.Name = "IPDOT2"
        Me.IPDOT2.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT2.Text = "."
        '
        'IPDOT3
        '
        Me.IPDOT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT3.ForeColor = System.Drawing.Color.Black
        Me.IPDOT3.Location = New System.Drawing.Point(279, 190)
        Me.IPDOT3.Name = "IPDOT3"
        Me.IPDOT3.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT3.Text = "."
        '
        'NETPORT_L
        '
        Me.NETPORT_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NETPORT_L.ForeColor = System.Drawing.Color.Black
        Me.NETPORT_L.Location = New System.Drawing.Point(358, 204)
        Me.NETPORT_L.Name = "NETPORT_L"
        Me.NETPORT_L.Size = New System.Drawing.Size(42, 20)
        Me.NETPORT_L.Text = "Port"
        '
        'NETPORT
        '
        Me.NETPORT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NETPORT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NETPORT.Location = New System.Drawing.Point(406, 201)
        Me.NETPORT.Name = "NETPORT"
        Me.NETPORT.Size = New System.Drawing.Size(49, 24)
        Me.NETPORT.TabIndex = 6
        '
        'ButtonSave
        '
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.Image = CType(resources.GetObject("ButtonSave.Image"), System.Drawing.Image)
        Me.ButtonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave.Location = New System.Drawing.Point(12, 250)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(140, 40)
        Me.ButtonSave.Text = "   Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        Me.ButtonSave.TabIndex = 7
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDelete.Image = CType(resources.GetObject("ButtonDelete.Image"), System.Drawing.Image)
        Me.ButtonDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDelete.Location = New System.Drawing.Point(166, 250)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(140, 40)
        Me.ButtonDelete.Text = "   Delete Printer"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        Me.ButtonDelete.TabIndex = 8
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonClose.Location = New System.Drawing.Point(320, 250)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(140, 40)
        Me.ButtonClose.Text = "   Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        Me.ButtonClose.TabIndex = 9
        '
        'EditPrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(472, 304)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.NETPORT)
        Me.Controls.Add(Me.NETPORT_L)
        Me.Controls.Add(Me.IPDOT3)
        Me.Controls.Add(Me.IPDOT2)
        Me.Controls.Add(Me.IPDOT1)
        Me.Controls.Add(Me.IPNO4)
        Me.Controls.Add(Me.IPNO3)
        Me.Controls.Add(Me.IPNO2)
        Me.Controls.Add(Me.IPNO1)
        Me.Controls.Add(Me.IP_L)
        Me.Controls.Add(Me.MP_NEWIP)
        Me.Controls.Add(Me.PND_L)
        Me.Controls.Add(Me.PRSTATUS)
        Me.Controls.Add(Me.PRSTATUS_L)
        Me.Controls.Add(Me.MP_COPYDRI)
        Me.Controls.Add(Me.PRFORMS)
        Me.Controls.Add(Me.PRFORMS_L)
        Me.Controls.Add(Me.PRNO1)
        Me.Controls.Add(Me.PRNO1_L)
        Me.Controls.Add(Me.PRREF)
        Me.Controls.Add(Me.MP_HELP)
        Me.Controls.Add(Me.WaitLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditPrinter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Printer"
        CType(Me.MP_HELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MP_COPYDRI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MP_NEWIP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WaitLabel As System.Windows.Forms.Label
    Friend WithEvents MP_HELP As System.Windows.Forms.PictureBox
    Friend WithEvents PRREF As System.Windows.Forms.TextBox
    Friend WithEvents PRNO1_L As System.Windows.Forms.Label
    Friend WithEvents PRNO1 As System.Windows.Forms.TextBox
    Friend WithEvents PRFORMS_L As System.Windows.Forms.Label
    Friend WithEvents PRFORMS As System.Windows.Forms.Label
    Friend WithEvents MP_COPYDRI As System.Windows.Forms.PictureBox
    Friend WithEvents PRSTATUS_L As System.Windows.Forms.Label
    Friend WithEvents PRSTATUS As System.Windows.Forms.Label
    Friend WithEvents PND_L As System.Windows.Forms.Label
    Friend WithEvents MP_NEWIP As System.Windows.Forms.PictureBox
    Friend WithEvents IP_L As System.Windows.Forms.Label
    Friend WithEvents IPNO1 As System.Windows.Forms.TextBox
    Friend WithEvents IPNO2 As System.Windows.Forms.TextBox
    Friend WithEvents IPNO3 As System.Windows.Forms.TextBox
    Friend WithEvents IPNO4 As System.Windows.Forms.TextBox
    Friend WithEvents IPDOT1 As System.Windows.Forms.Label
    Friend WithEvents IPDOT2 As System.Windows.Forms.Label
    Friend WithEvents IPDOT3 As System.Windows.Forms.Label
    Friend WithEvents NETPORT_L As System.Windows.Forms.Label
    Friend WithEvents NETPORT As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
