<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IPSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IPSearch))
        Me.WaitLabel = New System.Windows.Forms.Label()
        Me.MP_HELP = New System.Windows.Forms.PictureBox()
        Me.SourceForm = New System.Windows.Forms.TextBox()
        Me.IP_L = New System.Windows.Forms.Label()
        Me.lastip1 = New System.Windows.Forms.TextBox()
        Me.lastip2 = New System.Windows.Forms.TextBox()
        Me.lastip3 = New System.Windows.Forms.TextBox()
        Me.IPDOT1 = New System.Windows.Forms.Label()
        Me.IPDOT2 = New System.Windows.Forms.Label()
        Me.IPDOT3 = New System.Windows.Forms.Label()
        Me.IPDOT4_L = New System.Windows.Forms.Label()
        Me.MP_REFLIST = New System.Windows.Forms.PictureBox()
        Me.PrinterPanel = New System.Windows.Forms.Panel()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MP_HELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MP_REFLIST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WaitLabel
        '
        Me.WaitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WaitLabel.ForeColor = System.Drawing.Color.DarkGreen
        Me.WaitLabel.Location = New System.Drawing.Point(12, 9)
        Me.WaitLabel.Name = "WaitLabel"
        Me.WaitLabel.Size = New System.Drawing.Size(338, 22)
        Me.WaitLabel.Text = "Network IP Search"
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
        'SourceForm
        '
        Me.SourceForm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SourceForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceForm.Location = New System.Drawing.Point(366, 7)
        Me.SourceForm.Name = "SourceForm"
        Me.SourceForm.Size = New System.Drawing.Size(34, 24)
        Me.SourceForm.Visible = False
        Me.SourceForm.TabIndex = 0
        '
        'IP_L
        '
        Me.IP_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP_L.ForeColor = System.Drawing.Color.Black
        Me.IP_L.Location = New System.Drawing.Point(12, 49)
        Me.IP_L.Name = "IP_L"
        Me.IP_L.Size = New System.Drawing.Size(91, 20)
        Me.IP_L.Text = "Network"
        '
        'lastip1
        '
        Me.lastip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lastip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lastip1.Location = New System.Drawing.Point(111, 46)
        Me.lastip1.Name = "lastip1"
        Me.lastip1.Size = New System.Drawing.Size(34, 24)
        Me.lastip1.TabIndex = 1
        '
        'lastip2
        '
        Me.lastip2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lastip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lastip2.Location = New System.Drawing.Point(175, 46)
        Me.lastip2.Name = "lastip2"
        Me.lastip2.Size = New System.Drawing.Size(34, 24)
        Me.lastip2.TabIndex = 2
        '
        'lastip3
        '
        Me.lastip3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lastip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lastip3.Location = New System.Drawing.Point(239, 46)
        Me.lastip3.Name = "lastip3"
        Me.lastip3.Size = New System.Drawing.Size(34, 24)
        Me.lastip3.TabIndex = 3
        '
        'IPDOT1
        '
        Me.IPDOT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT1.ForeColor = System.Drawing.Color.Black
        Me.IPDOT1.Location = New System.Drawing.Point(151, 35)
        Me.IPDOT1.Name = "IPDOT1"
        Me.IPDOT1.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT1.Text = "."
        '
        'IPDOT2
        '
        Me.IPDOT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT2.ForeColor = System.Drawing.Color.Black
        Me.IPDOT2.Location = New System.Drawing.Point(215, 35)
        Me.IPDOT2.Name = "IPDOT2"
        Me.IPDOT2.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT2.Text = "."
        '
        'IPDOT3
        '
        Me.IPDOT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT3.ForeColor = System.Drawing.Color.Black
        Me.IPDOT3.Location = New System.Drawing.Point(279, 35)
        Me.IPDOT3.Name = "IPDOT3"
        Me.IPDOT3.Size = New System.Drawing.Size(18, 31)
        Me.IPDOT3.Text = "."
        '
        'IPDOT4_L
        '
        Me.IPDOT4_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPDOT4_L.ForeColor = System.Drawing.Color.Black
        Me.IPDOT4_L.Location = New System.Drawing.Point(297, 49)
        Me.IPDOT4_L.Name = "IPDOT4_L"
        Me.IPDOT4_L.Size = New System.Drawing.Size(30, 20)
        Me.IPDOT4_L.Text = "x"
        '
        'MP_REFLIST
        '
        Me.MP_REFLIST.BackColor = System.Drawing.Color.Transparent
        Me.MP_REFLIST.Image = CType(resources.GetObject("MP_REFLIST.Image"), System.Drawing.Image)
        Me.MP_REFLIST.Location = New System.Drawing.Point(434, 46)
        Me.MP_REFLIST.Name = "MP_REFLIST"
        Me.MP_REFLIST.Size = New System.Drawing.Size(22, 22)
        Me.MP_REFLIST.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MP_REFLIST.TabStop = False
        Me.ToolTip1.SetToolTip(Me.MP_REFLIST, "Refresh IP List")
        '
        'PrinterPanel
        '
        Me.PrinterPanel.AutoScroll = True
        Me.PrinterPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PrinterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrinterPanel.Location = New System.Drawing.Point(12, 83)
        Me.PrinterPanel.Name = "PrinterPanel"
        Me.PrinterPanel.Size = New System.Drawing.Size(448, 390)
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonClose.Location = New System.Drawing.Point(244, 485)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(217, 40)
        Me.ButtonClose.Text = "   Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        Me.ButtonClose.TabIndex = 4
        '
        'IPSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(472, 537)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.PrinterPanel)
        Me.Controls.Add(Me.MP_REFLIST)
        Me.Controls.Add(Me.IPDOT4_L)
        Me.Controls.Add(Me.IPDOT3)
        Me.Controls.Add(Me.IPDOT2)
        Me.Controls.Add(Me.IPDOT1)
        Me.Controls.Add(Me.lastip3)
        Me.Controls.Add(Me.lastip2)
        Me.Controls.Add(Me.lastip1)
        Me.Controls.Add(Me.IP_L)
        Me.Controls.Add(Me.SourceForm)
        Me.Controls.Add(Me.MP_HELP)
        Me.Controls.Add(Me.WaitLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IPSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Network IP Search"
        CType(Me.MP_HELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MP_REFLIST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WaitLabel As System.Windows.Forms.Label
    Friend WithEvents MP_HELP As System.Windows.Forms.PictureBox
    Friend WithEvents SourceForm As System.Windows.Forms.TextBox
    Friend WithEvents IP_L As System.Windows.Forms.Label
    Friend WithEvents lastip1 As System.Windows.Forms.TextBox
    Friend WithEvents lastip2 As System.Windows.Forms.TextBox
    Friend WithEvents lastip3 As System.Windows.Forms.TextBox
    Friend WithEvents IPDOT1 As System.Windows.Forms.Label
    Friend WithEvents IPDOT2 As System.Windows.Forms.Label
    Friend WithEvents IPDOT3 As System.Windows.Forms.Label
    Friend WithEvents IPDOT4_L As System.Windows.Forms.Label
    Friend WithEvents MP_REFLIST As System.Windows.Forms.PictureBox
    Friend WithEvents PrinterPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
