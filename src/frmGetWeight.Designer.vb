<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetWeight
    Inherits J2.myBaseForm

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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDone = New J2.myCommonButton()
        Me.btnCancel = New J2.myCommonButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtItemDescription = New J2.myTextBox()
        Me.txtWeight = New J2.myTextBox()
        Me.lblKgAt = New J2.myLabel()
        Me.lblEqual = New J2.myLabel()
        Me.txtUnitPrice = New J2.myTextBoxDA()
        Me.txtTotValue = New J2.myTextBoxDA()
        Me.UcNumericEntry1 = New J2OSK.ucNumericEntry()
        Me.FrmGetWeightBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.FrmGetWeightBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.btnDone, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 419)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(503, 31)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'btnDone
        '
        Me.btnDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDone.CommonButtonText = J2.myCommonButton.enumCommonButtons.bDone
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDone.Location = New System.Drawing.Point(344, 3)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 25)
        Me.btnDone.TabIndex = 0
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CommonButtonText = J2.myCommonButton.enumCommonButtons.bCancel
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(425, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtItemDescription, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtWeight, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblKgAt, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblEqual, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtUnitPrice, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtTotValue, 4, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(503, 62)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtItemDescription
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtItemDescription, 5)
        Me.txtItemDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtItemDescription.Margin = New System.Windows.Forms.Padding(0)
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.txtItemDescription.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtItemDescription.Size = New System.Drawing.Size(503, 31)
        Me.txtItemDescription.TabIndex = 5
        Me.txtItemDescription.Text = "<Item Description>"
        '
        'txtWeight
        '
        Me.txtWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(0, 31)
        Me.txtWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtWeight.Size = New System.Drawing.Size(133, 31)
        Me.txtWeight.TabIndex = 0
        Me.txtWeight.Text = "0.000"
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWeight.TextType.Accuracy = 3
        Me.txtWeight.TextType.Length = 8
        Me.txtWeight.TextType.RegExOnLine = "^(\d{0,5})([.]\d{0,3})?$"
        Me.txtWeight.TextType.Type = "Numeric"
        '
        'lblKgAt
        '
        Me.lblKgAt.AutoSize = True
        Me.lblKgAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblKgAt.Location = New System.Drawing.Point(136, 34)
        Me.lblKgAt.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKgAt.Name = "lblKgAt"
        Me.lblKgAt.Size = New System.Drawing.Size(66, 25)
        Me.lblKgAt.TabIndex = 1
        Me.lblKgAt.Text = "kg @"
        '
        'lblEqual
        '
        Me.lblEqual.AutoSize = True
        Me.lblEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblEqual.Location = New System.Drawing.Point(341, 34)
        Me.lblEqual.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblEqual.Name = "lblEqual"
        Me.lblEqual.Size = New System.Drawing.Size(25, 25)
        Me.lblEqual.TabIndex = 2
        Me.lblEqual.Text = "="
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.FrmGetWeightBindingSource, "DUnitPrice", True))
        Me.txtUnitPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitPrice.FormatFunction = Nothing
        Me.txtUnitPrice.Freeze = True
        Me.txtUnitPrice.Location = New System.Drawing.Point(205, 31)
        Me.txtUnitPrice.Margin = New System.Windows.Forms.Padding(0)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.ParseFunction = Nothing
        Me.txtUnitPrice.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtUnitPrice.Size = New System.Drawing.Size(128, 31)
        Me.txtUnitPrice.TabIndex = 3
        Me.txtUnitPrice.Text = "0.000"
        Me.txtUnitPrice.TextType.Accuracy = 3
        Me.txtUnitPrice.TextType.Type = "Decimal Accuracy"
        '
        'txtTotValue
        '
        Me.txtTotValue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.FrmGetWeightBindingSource, "DTotValue", True))
        Me.txtTotValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotValue.FormatFunction = Nothing
        Me.txtTotValue.Freeze = True
        Me.txtTotValue.Location = New System.Drawing.Point(369, 31)
        Me.txtTotValue.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTotValue.Name = "txtTotValue"
        Me.txtTotValue.ParseFunction = Nothing
        Me.txtTotValue.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtTotValue.Size = New System.Drawing.Size(128, 31)
        Me.txtTotValue.TabIndex = 4
        Me.txtTotValue.Text = "0.000"
        Me.txtTotValue.TextType.Accuracy = 3
        Me.txtTotValue.TextType.Type = "Decimal Accuracy"
        '
        'UcNumericEntry1
        '
        Me.UcNumericEntry1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcNumericEntry1.Location = New System.Drawing.Point(0, 62)
        Me.UcNumericEntry1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UcNumericEntry1.Name = "UcNumericEntry1"
        Me.UcNumericEntry1.Size = New System.Drawing.Size(503, 357)
        Me.UcNumericEntry1.TabIndex = 1
        '
        'FrmGetWeightBindingSource
        '
        Me.FrmGetWeightBindingSource.DataSource = GetType(Global.J2_GetWeight_Manual_PI.frmGetWeight)
        '
        'frmGetWeight
        '
        Me.AcceptButton = Me.btnDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(503, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.UcNumericEntry1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmGetWeight"
        Me.SecurityLevel = CType(255, J2.myBaseForm.enumFormSecurityLevel)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Weight Manually"
        Me.TopMost = True
        Me.UserLevel = CType(15, J2.User.UserLevelFlag)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.FrmGetWeightBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDone As J2.myCommonButton
    Friend WithEvents btnCancel As J2.myCommonButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtWeight As J2.myTextBox
    Friend WithEvents UcNumericEntry1 As J2OSK.ucNumericEntry
    Friend WithEvents txtItemDescription As J2.myTextBox
    Friend WithEvents lblKgAt As J2.myLabel
    Friend WithEvents lblEqual As J2.myLabel
    Friend WithEvents txtUnitPrice As J2.myTextBoxDA
    Friend WithEvents txtTotValue As J2.myTextBoxDA
    Friend WithEvents FrmGetWeightBindingSource As BindingSource
End Class
