<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wrasp_Info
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.txt_MotorName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_Delays = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_Manufacturer = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Diameter = New FarPoint.Win.Input.FpInteger
        Me.Length = New FarPoint.Win.Input.FpInteger
        Me.PropelWt = New FarPoint.Win.Input.FpDouble
        Me.TotalWt = New FarPoint.Win.Input.FpDouble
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(369, 337)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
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
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'txt_MotorName
        '
        Me.txt_MotorName.Location = New System.Drawing.Point(175, 27)
        Me.txt_MotorName.Name = "txt_MotorName"
        Me.txt_MotorName.Size = New System.Drawing.Size(106, 22)
        Me.txt_MotorName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Motor Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Diameter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Length"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Delays"
        '
        'txt_Delays
        '
        Me.txt_Delays.Location = New System.Drawing.Point(175, 144)
        Me.txt_Delays.Name = "txt_Delays"
        Me.txt_Delays.Size = New System.Drawing.Size(106, 22)
        Me.txt_Delays.TabIndex = 7
        Me.txt_Delays.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Propellant Wt."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 222)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Total Wt."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Manufacturer"
        '
        'txt_Manufacturer
        '
        Me.txt_Manufacturer.Location = New System.Drawing.Point(175, 261)
        Me.txt_Manufacturer.Name = "txt_Manufacturer"
        Me.txt_Manufacturer.Size = New System.Drawing.Size(106, 22)
        Me.txt_Manufacturer.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(256, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Kg."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(256, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Kg."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(256, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "mm."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(256, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "mm."
        '
        'Diameter
        '
        Me.Diameter.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.Diameter.AllowClipboardKeys = True
        Me.Diameter.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Diameter.Location = New System.Drawing.Point(175, 66)
        Me.Diameter.Name = "Diameter"
        Me.Diameter.Size = New System.Drawing.Size(75, 22)
        Me.Diameter.TabIndex = 19
        Me.Diameter.Text = "0"
        '
        'Length
        '
        Me.Length.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.Length.AllowClipboardKeys = True
        Me.Length.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Length.Location = New System.Drawing.Point(175, 105)
        Me.Length.MinValue = 0
        Me.Length.Name = "Length"
        Me.Length.Size = New System.Drawing.Size(75, 22)
        Me.Length.TabIndex = 20
        Me.Length.Text = "0"
        '
        'PropelWt
        '
        Me.PropelWt.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.PropelWt.AllowClipboardKeys = True
        Me.PropelWt.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.PropelWt.DecimalPlaces = 4
        Me.PropelWt.FixedPoint = True
        Me.PropelWt.Location = New System.Drawing.Point(175, 183)
        Me.PropelWt.MinValue = 0
        Me.PropelWt.Name = "PropelWt"
        Me.PropelWt.Size = New System.Drawing.Size(75, 22)
        Me.PropelWt.TabIndex = 21
        Me.PropelWt.Text = "0"
        '
        'TotalWt
        '
        Me.TotalWt.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.TotalWt.AllowClipboardKeys = True
        Me.TotalWt.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.TotalWt.DecimalPlaces = 4
        Me.TotalWt.FixedPoint = True
        Me.TotalWt.Location = New System.Drawing.Point(175, 222)
        Me.TotalWt.MinValue = 0
        Me.TotalWt.Name = "TotalWt"
        Me.TotalWt.Size = New System.Drawing.Size(75, 22)
        Me.TotalWt.TabIndex = 22
        Me.TotalWt.Text = "0"
        '
        'Wrasp_Info
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(580, 388)
        Me.Controls.Add(Me.TotalWt)
        Me.Controls.Add(Me.PropelWt)
        Me.Controls.Add(Me.Length)
        Me.Controls.Add(Me.Diameter)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_Manufacturer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Delays)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_MotorName)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wrasp_Info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wrasp_Info"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txt_MotorName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Delays As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Manufacturer As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Diameter As FarPoint.Win.Input.FpInteger
    Friend WithEvents Length As FarPoint.Win.Input.FpInteger
    Friend WithEvents PropelWt As FarPoint.Win.Input.FpDouble
    Friend WithEvents TotalWt As FarPoint.Win.Input.FpDouble

End Class
