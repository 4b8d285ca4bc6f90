<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropellantInfo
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_propellant = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_Case = New System.Windows.Forms.ComboBox()
        Me.ThroatDia = New FarPoint.Win.Input.FpDouble()
        Me.ExitDia = New FarPoint.Win.Input.FpDouble()
        Me.Grains = New FarPoint.Win.Input.FpInteger()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(115, 306)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(236, 63)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(14, 17)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(132, 17)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 17)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "# of Grains"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(53, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Exit Diameter"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(53, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 38)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nozzle Throat Diameter"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Case Diameter"
        '
        'txt_propellant
        '
        Me.txt_propellant.AcceptsTab = True
        Me.txt_propellant.Location = New System.Drawing.Point(172, 26)
        Me.txt_propellant.Name = "txt_propellant"
        Me.txt_propellant.Size = New System.Drawing.Size(177, 22)
        Me.txt_propellant.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Propellant Name"
        '
        'cmb_Case
        '
        Me.cmb_Case.FormattingEnabled = True
        Me.cmb_Case.Items.AddRange(New Object() {"24 mm", "29 mm", "38 mm", "54 mm", "75 mm", "98 mm", "150 mm"})
        Me.cmb_Case.Location = New System.Drawing.Point(172, 67)
        Me.cmb_Case.Name = "cmb_Case"
        Me.cmb_Case.Size = New System.Drawing.Size(121, 24)
        Me.cmb_Case.TabIndex = 1
        '
        'ThroatDia
        '
        Me.ThroatDia.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Right
        Me.ThroatDia.AllowClipboardKeys = True
        Me.ThroatDia.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ThroatDia.DecimalPlaces = 5
        Me.ThroatDia.FixedPoint = True
        Me.ThroatDia.Location = New System.Drawing.Point(172, 106)
        Me.ThroatDia.Name = "ThroatDia"
        Me.ThroatDia.Size = New System.Drawing.Size(75, 22)
        Me.ThroatDia.TabIndex = 2
        Me.ThroatDia.Text = "0.0"
        '
        'ExitDia
        '
        Me.ExitDia.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Right
        Me.ExitDia.AllowClipboardKeys = True
        Me.ExitDia.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ExitDia.DecimalPlaces = 5
        Me.ExitDia.FixedPoint = True
        Me.ExitDia.Location = New System.Drawing.Point(172, 144)
        Me.ExitDia.Name = "ExitDia"
        Me.ExitDia.Size = New System.Drawing.Size(75, 22)
        Me.ExitDia.TabIndex = 3
        Me.ExitDia.Text = "0.0"
        '
        'Grains
        '
        Me.Grains.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Right
        Me.Grains.AllowClipboardKeys = True
        Me.Grains.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Grains.Location = New System.Drawing.Point(172, 183)
        Me.Grains.Name = "Grains"
        Me.Grains.Size = New System.Drawing.Size(75, 22)
        Me.Grains.TabIndex = 4
        Me.Grains.Text = "0"
        '
        'Comments
        '
        Me.Comments.Location = New System.Drawing.Point(21, 241)
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.Size = New System.Drawing.Size(434, 58)
        Me.Comments.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(53, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Notes"
        '
        'PropellantInfo
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(467, 396)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Comments)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_propellant)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_Case)
        Me.Controls.Add(Me.ThroatDia)
        Me.Controls.Add(Me.ExitDia)
        Me.Controls.Add(Me.Grains)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PropellantInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propellant Information"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_propellant As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Case As System.Windows.Forms.ComboBox
    Friend WithEvents ThroatDia As FarPoint.Win.Input.FpDouble
    Friend WithEvents ExitDia As FarPoint.Win.Input.FpDouble
    Friend WithEvents Grains As FarPoint.Win.Input.FpInteger
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
