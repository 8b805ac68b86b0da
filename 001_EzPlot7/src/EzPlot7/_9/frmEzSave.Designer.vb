Namespace EzPlot7._9
Partial Class frmEzSave
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents cmdDatCsv As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDataFolder As System.Windows.Forms.Label
    Friend WithEvents cmdCompare As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents menuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents menuHelpDoc As System.Windows.Forms.MenuItem
    Friend WithEvents menuUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents menuAbout As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEzSave))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdDownload = New System.Windows.Forms.Button
        Me.cmdDatCsv = New System.Windows.Forms.Button
        Me.cmdPDB = New System.Windows.Forms.Button
        Me.cmdMemStick = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDataFolder = New System.Windows.Forms.Label
        Me.cmdCompare = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.menuHelp = New System.Windows.Forms.MenuItem
        Me.menuHelpDoc = New System.Windows.Forms.MenuItem
        Me.menuUpdate = New System.Windows.Forms.MenuItem
        Me.menuAbout = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 376)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'cmdDownload
        '
        Me.cmdDownload.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDownload.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownload.Location = New System.Drawing.Point(264, 80)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(312, 32)
        Me.cmdDownload.TabIndex = 21
        Me.cmdDownload.Text = "Download and Archive Data from your EDM"
        '
        'cmdDatCsv
        '
        Me.cmdDatCsv.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDatCsv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDatCsv.Location = New System.Drawing.Point(264, 120)
        Me.cmdDatCsv.Name = "cmdDatCsv"
        Me.cmdDatCsv.Size = New System.Drawing.Size(312, 32)
        Me.cmdDatCsv.TabIndex = 22
        Me.cmdDatCsv.Text = "Plot a .TELVERIA, .DAT or CSV Archived File"
        '
        'cmdPDB
        '
        Me.cmdPDB.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPDB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPDB.Location = New System.Drawing.Point(264, 160)
        Me.cmdPDB.Name = "cmdPDB"
        Me.cmdPDB.Size = New System.Drawing.Size(312, 32)
        Me.cmdPDB.TabIndex = 23
        Me.cmdPDB.Text = "Convert and Plot a Palm .PDB Archived File"
        '
        'cmdMemStick
        '
        Me.cmdMemStick.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMemStick.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMemStick.Location = New System.Drawing.Point(264, 200)
        Me.cmdMemStick.Name = "cmdMemStick"
        Me.cmdMemStick.Size = New System.Drawing.Size(312, 32)
        Me.cmdMemStick.TabIndex = 24
        Me.cmdMemStick.Text = "Move and Plot Data from Memory Stick"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(208, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "TELVERIA current Data Folder :"
        '
        'lblDataFolder
        '
        Me.lblDataFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblDataFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataFolder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataFolder.Location = New System.Drawing.Point(208, 256)
        Me.lblDataFolder.Name = "lblDataFolder"
        Me.lblDataFolder.Size = New System.Drawing.Size(280, 24)
        Me.lblDataFolder.TabIndex = 26
        Me.lblDataFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCompare
        '
        Me.cmdCompare.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCompare.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCompare.Location = New System.Drawing.Point(208, 288)
        Me.cmdCompare.Name = "cmdCompare"
        Me.cmdCompare.Size = New System.Drawing.Size(280, 32)
        Me.cmdCompare.TabIndex = 28
        Me.cmdCompare.Text = "View Flights of Decompressed Files"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitButton.Location = New System.Drawing.Point(496, 288)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitButton.Size = New System.Drawing.Size(80, 32)
        Me.ExitButton.TabIndex = 29
        Me.ExitButton.Text = "&Exit"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowse.Location = New System.Drawing.Point(496, 248)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowse.Size = New System.Drawing.Size(80, 32)
        Me.cmdBrowse.TabIndex = 30
        Me.cmdBrowse.Text = "&Browse"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuHelp})
        '
        'menuHelp
        '
        Me.menuHelp.Index = 0
        Me.menuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuHelpDoc, Me.menuUpdate, Me.menuAbout})
        Me.menuHelp.Text = "Help"
        '
        'menuHelpDoc
        '
        Me.menuHelpDoc.Index = 0
        Me.menuHelpDoc.Text = "Help Document"
        '
        'menuUpdate
        '
        Me.menuUpdate.Index = 1
        Me.menuUpdate.Text = "Check for Online Updates Now"
        '
        'menuAbout
        '
        Me.menuAbout.Index = 2
        Me.menuAbout.Text = "About"
        '
        'frmEzSave
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(594, 371)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.cmdCompare)
        Me.Controls.Add(Me.lblDataFolder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdMemStick)
        Me.Controls.Add(Me.cmdPDB)
        Me.Controls.Add(Me.cmdDatCsv)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(203, 222)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmEzSave"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EzTrends"
        Me.ResumeLayout(False)

    End Sub
#End Region
    Public WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents cmdMemStick As System.Windows.Forms.Button
    Friend WithEvents cmdPDB As System.Windows.Forms.Button
End Class
End Namespace
