''' <summary>
''' Runs the application, fills every text box of the first open form on its first idle event,
''' closes the form, then asserts that a new settings object holds each typed value.
''' </summary>
Public Class MainFormTest

    <Fact>
    Public Sub ValuesTypedInTheMainFormAreSavedWhenItCloses()
        Dim typed As New Dictionary(Of String, String)
        ' Picks which box, by fill order, gets an empty string rather than a GUID.
        Dim emptyBox = New Random().Next(5)
        Dim closeForm As EventHandler =
            Sub()
                RemoveHandler Application.Idle, closeForm
                Dim form = Application.OpenForms(0)
                For Each box In form.Controls.OfType(Of TextBox)()
                    typed(box.Name) = If(typed.Count = emptyBox, "", Guid.NewGuid().ToString())
                    box.Text = typed(box.Name)
                Next
                form.Close()
            End Sub
        AddHandler Application.Idle, closeForm
        My.MyApplication.Main(New String() {})

        Dim saved As New My.MySettings
        Assert.Equal(5, typed.Count)
        For Each setting In typed
            Assert.Equal(setting.Value, saved(setting.Key))
        Next
    End Sub
End Class
