Public Class Form1Tests

    <Fact>
    Public Sub ClassButtonTurnsTheJsonIntoRows()
        Using form As New Form1()
            form.Show()
            form.TextBox1.Text = "{""data"": [{""id"": 7, ""lastname"": ""Hell"", ""nb_guests"": 2}, {""id"": 8, ""lastname"": ""Styx"", ""nb_guests"": 4}], ""paginator"": {""total"": 2}}"
            form.Button1.PerformClick()
            ' Rows are read through the columns named Id, Lastname and NbGuests, skipping the
            ' grid's new-row placeholder.
            Dim rows = form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
            Assert.Equal({"7 Hell 2", "8 Styx 4"}, rows.Select(Function(r) $"{r.Cells("Id").Value} {r.Cells("Lastname").Value} {r.Cells("NbGuests").Value}"))

            ' Empty text must clear the grid rather than throw.
            form.TextBox1.Text = ""
            form.Button1.PerformClick()
            Assert.Equal(0, form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))

            form.TextBox1.Text = "not json"
            Assert.ThrowsAny(Of Newtonsoft.Json.JsonException)(Sub() form.Button1.PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub RecupFetchesTheChosenDayThroughTheBoxes()
        Using api As New Api()
            Dim form1 = api.OpenForm1()
            Dim form2 = Api.OpenForm2(form1)
            For Each day In {"2026-03-01", "2026-03-02", "2026-03-01"}
                form2.TBDate.Text = day
                api.Post(form2, form2.RBStatutC)
            Next
            form1.DTPFrom.Value = New Date(2026, 3, 1)
            Api.ClickPastMessages(form1.BtRecup)

            Assert.Equal("200" & vbNewLine, form1.TextBox2.Text)
            Dim data = JObject.Parse(form1.TextBox1.Text)("data")
            Assert.Equal({"1 2026-03-01", "3 2026-03-01"}, data.Select(Function(b) $"{b("id")} {b("day")}"))

            form1.txtToken.Text = "wrong"
            Assert.Throws(Of Net.WebException)(Sub() Api.ClickPastMessages(form1.BtRecup))
            Assert.Equal("200" & vbNewLine, form1.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResaOpensForm2WithFilledBoxesOnly()
        Using api As New Api()
            Dim form1 = api.OpenForm1()
            form1.txtToken.Text = ""
            ' With the token box empty, Form2 keeps its own default token and URL instead of
            ' taking Form1's.
            Dim defaults = Api.OpenForm2(form1)
            Assert.Equal("YOUR_AUTH_TOKEN", defaults.Token)
            Assert.NotEqual(api.Url, defaults.URL_ZC)
            defaults.Close()

            form1.txtToken.Text = Api.Token
            Dim form2 = Api.OpenForm2(form1)
            Assert.Equal({api.Url, Api.RestaurantId, Api.Token}, {form2.URL_ZC, form2.RestId, form2.Token})
            Assert.Equal({"1587884", "Hell", Format(Date.Today, "yyyy-MM-dd")}, {form2.TBIdZC.Text, form2.TBNom.Text, form2.TBDate.Text})
        End Using
    End Sub

    <Fact>
    Public Sub StartMakesForm1TheMainForm()
        ' Start exposes the protected OnCreateMainForm of the generated application class, and
        ' disposing it disposes the form that call created.
        Using start As New Start()
            Assert.IsType(Of Form1)(start.CreateMainForm())
        End Using
    End Sub

    Private Class Start
        Inherits Global.ZenChef.My.MyApplication
        Implements IDisposable

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            MainForm.Dispose()
        End Sub
    End Class

End Class
