''' <summary>
''' Dialog showing the propellant and nozzle settings held on the Main form, which it copies into
''' its controls on load; OK and Cancel close it with a matching DialogResult.
''' </summary>
Public Class PropellantInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PropellantInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values come from the default Main instance at load time; nothing here writes edits back.
        With My.Forms.Main
            Me.txt_propellant.Text = .PropellantName
            Me.ThroatDia.Value = .NozzleThroatDia
            Me.Grains.Value = .GrainCount
            Me.ExitDia.Value = .ExitDiameter
            Me.cmb_Case.Text = .CaseDiameter.ToString
            Me.Comments.Text = .Notes
        End With
    End Sub
End Class
