''' <summary>
''' Builds a labelled text box for each listed setting, binds its Text to the setting of the same
''' name in My.Settings, and stacks them in 30-pixel rows.
''' </summary>
Public Class MainForm
    Inherits Form

    Public Sub New()
        Dim y = 12
        For Each setting In {"SourceFileDes", "BackupFileDes", "CompactFileDes", "BackupCopyFileDes", "DBPass"}
            Controls.Add(New Label With {.Text = setting, .Left = 12, .Top = y + 3, .AutoSize = True})
            Dim box As New TextBox With {.Name = setting, .Left = 140, .Top = y, .Width = 320}
            box.DataBindings.Add("Text", My.Settings, setting)
            Controls.Add(box)
            y += 30
        Next
        Width = 500
        ' After five rows y is 162, so Height is 212.
        Height = y + 50
    End Sub
End Class
