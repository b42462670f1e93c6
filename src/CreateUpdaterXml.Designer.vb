<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateUpdaterXml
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
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.txtProductName = New System.Windows.Forms.TextBox()
        Me.lblProductVersion = New System.Windows.Forms.Label()
        Me.txtProductVersion = New System.Windows.Forms.TextBox()
        Me.lblLines = New System.Windows.Forms.Label()
        Me.txtLines = New System.Windows.Forms.TextBox()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProductName
        '
        Me.lblProductName.Location = New System.Drawing.Point(12, 15)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(100, 20)
        Me.lblProductName.Text = "Product Name"
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(118, 12)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(254, 20)
        Me.txtProductName.TabIndex = 0
        '
        'lblProductVersion
        '
        Me.lblProductVersion.Location = New System.Drawing.Point(12, 41)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(100, 20)
        Me.lblProductVersion.Text = "Product Version"
        '
        'txtProductVersion
        '
        Me.txtProductVersion.Location = New System.Drawing.Point(118, 38)
        Me.txtProductVersion.Name = "txtProductVersion"
        Me.txtProductVersion.Size = New System.Drawing.Size(254, 20)
        Me.txtProductVersion.TabIndex = 1
        '
        'lblLines
        '
        Me.lblLines.Location = New System.Drawing.Point(12, 67)
        Me.lblLines.Name = "lblLines"
        Me.lblLines.Size = New System.Drawing.Size(100, 20)
        Me.lblLines.Text = "Lines"
        '
        'txtLines
        '
        Me.txtLines.Location = New System.Drawing.Point(118, 64)
        Me.txtLines.Multiline = True
        Me.txtLines.Name = "txtLines"
        Me.txtLines.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLines.Size = New System.Drawing.Size(254, 120)
        Me.txtLines.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(272, 192)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save Xml"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "XML files (*.xml)|*.xml"
        '
        'CreateUpdaterXml
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 228)
        Me.Controls.Add(Me.lblProductName)
        Me.Controls.Add(Me.txtProductName)
        Me.Controls.Add(Me.lblProductVersion)
        Me.Controls.Add(Me.txtProductVersion)
        Me.Controls.Add(Me.lblLines)
        Me.Controls.Add(Me.txtLines)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "CreateUpdaterXml"
        Me.Text = "Create Xml"
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents txtProductVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblLines As System.Windows.Forms.Label
    Friend WithEvents txtLines As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
