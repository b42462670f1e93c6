<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm2
    Inherits Telerik.WinControls.UI.RadForm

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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.lblToVersion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFromVersion = New System.Windows.Forms.Label()
        Me.From = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblversion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbldescription2 = New System.Windows.Forms.Label()
        Me.lbldescription = New System.Windows.Forms.Label()
        Me.dgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.btnDetails = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.cbOpenApp = New Telerik.WinControls.UI.RadCheckBox()
        Me.pbProgress2 = New Telerik.WinControls.UI.RadProgressBar()
        Me.pbProgress = New Telerik.WinControls.UI.RadProgressBar()
        Me.btnCheckForUpdates = New Telerik.WinControls.UI.RadButton()
        Me.btnCreateUpdateXMLFile = New Telerik.WinControls.UI.RadButton()
        Me.btnTestScreen = New Telerik.WinControls.UI.RadButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SendCommandRadButton = New Telerik.WinControls.UI.RadButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CommandRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.dgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOpenApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbProgress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCheckForUpdates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCreateUpdateXMLFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnTestScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SendCommandRadButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.CommandRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblToVersion
        '
        Me.lblToVersion.AutoSize = True
        Me.lblToVersion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToVersion.ForeColor = System.Drawing.Color.White
        Me.lblToVersion.Location = New System.Drawing.Point(422, 4)
        Me.lblToVersion.Name = "lblToVersion"
        Me.lblToVersion.Size = New System.Drawing.Size(23, 13)
        Me.lblToVersion.TabIndex = 34
        Me.lblToVersion.Text = "----"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(320, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "To Version : "
        '
        'lblFromVersion
        '
        Me.lblFromVersion.AutoSize = True
        Me.lblFromVersion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromVersion.ForeColor = System.Drawing.Color.White
        Me.lblFromVersion.Location = New System.Drawing.Point(154, 6)
        Me.lblFromVersion.Name = "lblFromVersion"
        Me.lblFromVersion.Size = New System.Drawing.Size(27, 13)
        Me.lblFromVersion.TabIndex = 32
        Me.lblFromVersion.Text = "-----"
        '
        'From
        '
        Me.From.AutoSize = True
        Me.From.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.From.ForeColor = System.Drawing.Color.White
        Me.From.Location = New System.Drawing.Point(64, 6)
        Me.From.Name = "From"
        Me.From.Size = New System.Drawing.Size(83, 13)
        Me.From.TabIndex = 31
        Me.From.Text = "From Version : "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(492, 32)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "BRANELOR Software Ltd."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblversion
        '
        Me.lblversion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblversion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblversion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblversion.ForeColor = System.Drawing.Color.DimGray
        Me.lblversion.Location = New System.Drawing.Point(679, -2)
        Me.lblversion.Name = "lblversion"
        Me.lblversion.Size = New System.Drawing.Size(51, 21)
        Me.lblversion.TabIndex = 28
        Me.lblversion.Text = "1.001"
        Me.lblversion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(565, -3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 21)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Updater Version:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldescription2
        '
        Me.lbldescription2.BackColor = System.Drawing.Color.Transparent
        Me.lbldescription2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldescription2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbldescription2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldescription2.ForeColor = System.Drawing.Color.DarkRed
        Me.lbldescription2.Location = New System.Drawing.Point(3, 130)
        Me.lbldescription2.Name = "lbldescription2"
        Me.lbldescription2.Size = New System.Drawing.Size(207, 55)
        Me.lbldescription2.TabIndex = 24
        Me.lbldescription2.Text = "Status"
        Me.lbldescription2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldescription
        '
        Me.lbldescription.BackColor = System.Drawing.Color.Transparent
        Me.lbldescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldescription.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbldescription.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldescription.Location = New System.Drawing.Point(3, 79)
        Me.lbldescription.Name = "lbldescription"
        Me.lbldescription.Size = New System.Drawing.Size(207, 51)
        Me.lbldescription.TabIndex = 22
        Me.lbldescription.Text = "Task"
        Me.lbldescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvDetails
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgvDetails, 4)
        Me.dgvDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetails.Location = New System.Drawing.Point(3, 241)
        '
        '
        '
        Me.dgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.dgvDetails.MasterTemplate.AllowCellContextMenu = False
        Me.dgvDetails.MasterTemplate.AllowColumnChooser = False
        Me.dgvDetails.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.dgvDetails.MasterTemplate.AllowColumnReorder = False
        Me.dgvDetails.MasterTemplate.AllowColumnResize = False
        Me.dgvDetails.MasterTemplate.AllowDeleteRow = False
        Me.dgvDetails.MasterTemplate.AllowDragToGroup = False
        Me.dgvDetails.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.HeaderText = "Log"
        GridViewTextBoxColumn1.Name = "LogCol"
        GridViewTextBoxColumn1.Width = 708
        Me.dgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1})
        Me.dgvDetails.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.dgvDetails.Name = "dgvDetails"
        Me.dgvDetails.ShowGroupPanel = False
        Me.dgvDetails.Size = New System.Drawing.Size(729, 214)
        Me.dgvDetails.TabIndex = 35
        Me.dgvDetails.Text = "RadGridView1"
        '
        'btnDetails
        '
        Me.btnDetails.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetails.Image = CType(resources.GetObject("btnDetails.Image"), System.Drawing.Image)
        Me.btnDetails.Location = New System.Drawing.Point(502, 188)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(112, 47)
        Me.btnDetails.TabIndex = 36
        Me.btnDetails.Text = "Details"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(620, 188)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 47)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        '
        'cbOpenApp
        '
        Me.cbOpenApp.AutoSize = False
        Me.cbOpenApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbOpenApp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOpenApp.Location = New System.Drawing.Point(216, 188)
        Me.cbOpenApp.Name = "cbOpenApp"
        Me.cbOpenApp.Size = New System.Drawing.Size(280, 47)
        Me.cbOpenApp.TabIndex = 38
        Me.cbOpenApp.Text = "Open App When Finished"
        '
        'pbProgress2
        '
        Me.pbProgress2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.pbProgress2, 3)
        Me.pbProgress2.Location = New System.Drawing.Point(216, 145)
        Me.pbProgress2.Name = "pbProgress2"
        Me.pbProgress2.Size = New System.Drawing.Size(516, 25)
        Me.pbProgress2.TabIndex = 39
        '
        'pbProgress
        '
        Me.pbProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.pbProgress, 3)
        Me.pbProgress.Location = New System.Drawing.Point(216, 91)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(516, 26)
        Me.pbProgress.TabIndex = 40
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(216, 461)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(106, 20)
        Me.btnCheckForUpdates.TabIndex = 44
        Me.btnCheckForUpdates.Text = "Check for Updates"
        '
        'btnCreateUpdateXMLFile
        '
        Me.btnCreateUpdateXMLFile.Location = New System.Drawing.Point(502, 461)
        Me.btnCreateUpdateXMLFile.Name = "btnCreateUpdateXMLFile"
        Me.btnCreateUpdateXMLFile.Size = New System.Drawing.Size(105, 20)
        Me.btnCreateUpdateXMLFile.TabIndex = 45
        Me.btnCreateUpdateXMLFile.Text = "Create Xml"
        '
        'btnTestScreen
        '
        Me.btnTestScreen.Location = New System.Drawing.Point(620, 461)
        Me.btnTestScreen.Name = "btnTestScreen"
        Me.btnTestScreen.Size = New System.Drawing.Size(111, 20)
        Me.btnTestScreen.TabIndex = 46
        Me.btnTestScreen.Text = "Test screen"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 213.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SendCommandRadButton, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lbldescription2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbldescription, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pbProgress, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pbProgress2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbOpenApp, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvDetails, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnTestScreen, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCreateUpdateXMLFile, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDetails, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCheckForUpdates, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CommandRadLabel, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1, 1, 7)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(735, 513)
        Me.TableLayoutPanel1.TabIndex = 47
        '
        'SendCommandRadButton
        '
        Me.SendCommandRadButton.Location = New System.Drawing.Point(502, 487)
        Me.SendCommandRadButton.Name = "SendCommandRadButton"
        Me.SendCommandRadButton.Size = New System.Drawing.Size(105, 20)
        Me.SendCommandRadButton.TabIndex = 46
        Me.SendCommandRadButton.Text = "Send"
        Me.SendCommandRadButton.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 3)
        Me.Panel1.Controls.Add(Me.lblFromVersion)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblToVersion)
        Me.Panel1.Controls.Add(Me.From)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(216, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 23)
        Me.Panel1.TabIndex = 47
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 4)
        Me.Panel2.Controls.Add(Me.lblversion)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(729, 44)
        Me.Panel2.TabIndex = 48
        '
        'CommandRadLabel
        '
        Me.CommandRadLabel.AutoSize = False
        Me.CommandRadLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommandRadLabel.Location = New System.Drawing.Point(3, 487)
        Me.CommandRadLabel.Name = "CommandRadLabel"
        Me.CommandRadLabel.Size = New System.Drawing.Size(207, 23)
        Me.CommandRadLabel.TabIndex = 49
        Me.CommandRadLabel.Text = "Command"
        Me.CommandRadLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandRadLabel.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(216, 487)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(280, 20)
        Me.TextBox1.TabIndex = 50
        Me.TextBox1.Visible = False
        '
        'MainForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 513)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm2"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Micropay Updater"
        CType(Me.dgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOpenApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbProgress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCheckForUpdates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCreateUpdateXMLFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnTestScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SendCommandRadButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.CommandRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblToVersion As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblFromVersion As System.Windows.Forms.Label
    Friend WithEvents From As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblversion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbldescription2 As System.Windows.Forms.Label
    Friend WithEvents lbldescription As System.Windows.Forms.Label
    Friend WithEvents dgvDetails As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnDetails As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents cbOpenApp As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents pbProgress2 As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents pbProgress As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents btnCheckForUpdates As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCreateUpdateXMLFile As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnTestScreen As Telerik.WinControls.UI.RadButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents CommandRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SendCommandRadButton As Telerik.WinControls.UI.RadButton
End Class
