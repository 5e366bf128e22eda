Public Class Form2Tests

    <Fact>
    Public Sub PostCreatesTheBookingAndLogsIt()
        Using api As New Api()
            Dim form2 = Api.OpenForm2(api.OpenForm1())
            ' As Form2 opens, with Id ZC prefilled and no status checked, POST stores and logs
            ' nothing. It goes through once Id ZC is cleared and a status is checked.
            form2.BtPost.PerformClick()
            Assert.Equal({0, 0}, {api.Stored().Count, form2.TBReponse.TextLength})

            form2.TBIdZC.Text = ""
            form2.RBStatutC.Checked = True
            form2.BtPost.PerformClick()

            Dim stored = api.Stored().Single()
            ' CStr reads nb_guests the same way whether Form2 sent it as a number or a string.
            Assert.Equal({"confirmed", "Hell", "2"}, {CStr(stored("status")), CStr(stored("lastname")), CStr(stored("nb_guests"))})
            Dim log = form2.TBReponse.Lines
            Assert.Equal({"POST", api.Url & "/api/v1/bookings/?force=1"}, log.Take(2))
            Assert.Equal(stored("id"), JObject.Parse(log(2))("id"))
        End Using
    End Sub

    <Fact>
    Public Sub PatchSendsStatusOrTable()
        Using api As New Api()
            Dim form2 = Api.OpenForm2(api.OpenForm1())
            Api.ClickPastMessages(form2.BtPatch)
            Assert.Equal(0, form2.TBReponse.TextLength)
            Dim id = api.Post(form2, form2.RBStatutC)("id")

            form2.RBStatutR.Checked = True
            Api.ClickPastMessages(form2.BtPatch)
            Assert.Contains($"PATCH{vbCrLf}{api.Url}/api/v1/bookings/{id}/changeStatus", form2.TBReponse.Text)
            Assert.Equal("waiting", CStr(api.Stored().Single()("status")))

            form2.RBStatutR.Checked = False
            form2.CBTable.Checked = True
            form2.TBTable.Text = "T12"
            Api.ClickPastMessages(form2.BtPatch)
            Assert.Contains($"PATCH{vbCrLf}{api.Url}/api/v1/bookings/{id}/changeTable", form2.TBReponse.Text)
            Dim stored = api.Stored().Single()
            Assert.Equal({"T12", "waiting"}, {CStr(stored("tables")(0)("name")), CStr(stored("status"))})
        End Using
    End Sub

    <Fact>
    Public Sub PutSendsTheBookingOrCancels()
        Using api As New Api()
            Dim form2 = Api.OpenForm2(api.OpenForm1())
            form2.BtPut.PerformClick()
            Assert.Equal(0, form2.TBReponse.TextLength)
            Dim id = api.Post(form2, form2.RBStatutR)("id")

            form2.TBNom.Text = "Diable"
            form2.RBStatutC.Checked = True
            form2.BtPut.PerformClick()
            Assert.Contains($"PUT{vbCrLf}{api.Url}/api/v1/bookings/{id}?force=1", form2.TBReponse.Text)
            Dim stored = api.Stored().Single()
            Assert.Equal({"Diable", "confirmed"}, {CStr(stored("lastname")), CStr(stored("status"))})

            form2.TBNom.Text = "Ignored"
            form2.RbStatutA.Checked = True
            form2.BtPut.PerformClick()
            Assert.Contains($"PUT{vbCrLf}{api.Url}/api/v1/bookings/{id}/changeStatus", form2.TBReponse.Text)
            Dim storedAfter = api.Stored().Single()
            Assert.Equal({"Diable", "canceled"}, {CStr(storedAfter("lastname")), CStr(storedAfter("status"))})
        End Using
    End Sub

    <Fact>
    Public Sub RazClearsTheLogOnly()
        Using form1 As New Form1()
            form1.Show()
            Dim form2 = Api.OpenForm2(form1)
            ' RAZ needs no server, so no Api is started and the log is filled by hand.
            form2.TBReponse.Text = "POST" & vbCrLf
            form2.BtRAZ.PerformClick()
            Assert.Equal({"", "Hell"}, {form2.TBReponse.Text, form2.TBNom.Text})
            Api.CloseForms()
        End Using
    End Sub

End Class
