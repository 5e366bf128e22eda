' Sends booking requests to a REST API with RestSharp from a test form and logs each exchange in a
' response box. Load fills the inputs with sample booking values. The POST, PATCH and PUT buttons
' each build a fresh client and request, add a JSON content type and the same four custom headers,
' and map the checked status radio button to a status word. From that word and the two id boxes
' they pick a body, a method and an address. A request goes out only when some branch set the
' client's base address; otherwise the handler returns silently, and the reset button clears the
' log.
Imports Newtonsoft.Json
Imports RestSharp

Public Class Form2
    ''' <summary>
    ''' Root address of the API; every handler appends an /api/v1/bookings path to it, and the three
    ''' values below go into the auth-token, restaurantId and PublisherName headers of each request.
    ''' </summary>
    Public URL_ZC As String = "https://preapi.zenchef.io"
    Public Token As String = "YOUR_AUTH_TOKEN"
    Public RestId As String = "YOUR_RESTAURANT_ID"
    Public PublisherName As String = "YOUR_PUBLISHER_NAME"
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TBIdResa.Text = "666001"
        ' The date box holds the day as year-month-day with dashes, the same text that is later
        ' sent as the day field without further checks.
        TBDate.Text = Format(Date.Today, "yyyy-MM-dd")
        TBHeure.Text = "20:00"
        TBCvt.Text = "2"
        TBNom.Text = "Hell"
        TBPrenom.Text = "Lucifer"
        TBMail.Text = "Lucifer@hell.example"
        TBTel.Text = "0606060606"
        TBPays.Text = "fr"
        TBComm.Text = "Test d'enfer"
        ' PATCH and PUT put this box's value into the request path; because it is filled here,
        ' POST sends nothing until it is emptied.
        TBIdZC.Text = "1587884"
    End Sub

    Private Sub BtSend_Click(sender As Object, e As EventArgs) Handles BtPost.Click

        ' récupère retour api ZC pour une resa créée
        Dim clientx = New RestClient()
        ' -1 lets Execute wait for the reply without a time limit, and since Execute runs on the
        ' click thread the form stays frozen until the server answers.
        clientx.Timeout = -1
        Dim requestx = New RestRequest()
        requestx.AddHeader("Content-Type", "application/json")
        requestx.AddHeader("auth-token", Token)
        requestx.AddHeader("restaurantId", RestId)
        requestx.AddHeader("PublisherName", PublisherName)
        ' The reservation box goes into this header, while the other id box goes into the address;
        ' the two are separate identifiers.
        requestx.AddHeader("PublisherModelId", TBIdResa.Text)

        Dim statZ As String = ""
        ' Radio buttons are tested in the order confirmed, waiting, canceled, and the first
        ' checked one wins; if none is checked the status stays empty.
        If RBStatutC.Checked Then
            statZ = "confirmed"
        ElseIf RBStatutR.Checked Then
            statZ = "waiting"
        ElseIf RbStatutA.Checked Then
            statZ = "canceled"
        End If

        ' The create body is built only when Id ZC is empty, else nothing is sent. Load pre-fills
        ' Id ZC, so it has to be cleared before POST creates a booking.
        If TBIdZC.Text = "" Then
            ' Every field is sent as text taken straight from its box, so a guest count of 2
            ' travels as the JSON string "2", and status may be an empty string.
            Dim bodyx = New With {.comment = TBComm.Text, .country = TBPays.Text, .day = TBDate.Text, .nb_guests = TBCvt.Text, .email = TBMail.Text, .firstname = TBPrenom.Text, .lastname = TBNom.Text, .phone_number = TBTel.Text, .time = TBHeure.Text, .status = statZ}
            requestx.AddJsonBody(bodyx)
            requestx.Method = Method.POST
            clientx.BaseUrl = New Uri(URL_ZC & "/api/v1/bookings/?force=1")
        End If

        ' A client built with no address has no base URL, so this is the only sign that no branch
        ' prepared a request.
        If clientx.BaseUrl Is Nothing Then Exit Sub
        ' The log gets three lines per call: the method name, the full address and the raw
        ' response body; status codes and errors are not written.
        TBReponse.Text += requestx.Method.ToString & vbCrLf
        TBReponse.Text += clientx.BaseUrl.ToString & vbCrLf
        Dim responsex As IRestResponse = clientx.Execute(requestx)
        TBReponse.Text += responsex.Content & vbCrLf

    End Sub


    Private Sub BtRAZ_Click(sender As Object, e As EventArgs) Handles BtRAZ.Click
        TBReponse.Text = ""
    End Sub

    Private Sub BtPatch_Click(sender As Object, e As EventArgs) Handles BtPatch.Click
        ' récupère retour api ZC pour une resa créée
        Dim clientx = New RestClient()
        clientx.Timeout = -1
        Dim requestx = New RestRequest()
        requestx.AddHeader("Content-Type", "application/json")
        requestx.AddHeader("auth-token", Token)
        requestx.AddHeader("restaurantId", RestId)
        requestx.AddHeader("PublisherName", PublisherName)
        requestx.AddHeader("PublisherModelId", TBIdResa.Text)

        Dim statZ As String = ""
        If RBStatutC.Checked Then
            statZ = "confirmed"
        ElseIf RBStatutR.Checked Then
            statZ = "waiting"
        ElseIf RbStatutA.Checked Then
            statZ = "canceled"
        End If

        ' The chosen status is shown in a dialog before anything else happens, even when no
        ' request will then be sent.
        MessageBox.Show($"statut = {statZ}")
        ' With no status chosen, a request is built only when the Table box is checked, and it
        ' sends the Table box's value to changeTable; else nothing is sent.
        If statZ = "" Then
            If CBTable.Checked Then
                Dim bodyx = New With {.table = TBTable.Text}
                requestx.AddJsonBody(bodyx)
                requestx.Method = Method.PATCH
                clientx.BaseUrl = New Uri($"{URL_ZC}/api/v1/bookings/{TBIdZC.Text}/changeTable")
            End If
        Else
            ' Both cases build the same status-only body and changeStatus address, so for PATCH a
            ' canceled status follows the same path as the other two.
            Select Case statZ
                Case "confirmed", "waiting"
                    Dim bodyx = New With {.status = statZ}
                    requestx.AddJsonBody(bodyx)
                    requestx.Method = Method.PATCH
                    clientx.BaseUrl = New Uri($"{URL_ZC}/api/v1/bookings/{TBIdZC.Text}/changeStatus")
                Case "canceled"
                    Dim bodyx = New With {.status = statZ}
                    requestx.AddJsonBody(bodyx)
                    requestx.Method = Method.PATCH
                    clientx.BaseUrl = New Uri($"{URL_ZC}/api/v1/bookings/{TBIdZC.Text}/changeStatus")
                Case Else

            End Select
        End If

        If clientx.BaseUrl Is Nothing Then Exit Sub
        TBReponse.Text += requestx.Method.ToString & vbCrLf
        TBReponse.Text += clientx.BaseUrl.ToString & vbCrLf
        Dim responsex As IRestResponse = clientx.Execute(requestx)
        TBReponse.Text += responsex.Content & vbCrLf
    End Sub

    Private Sub BtPut_Click(sender As Object, e As EventArgs) Handles BtPut.Click
        ' récupère retour api ZC pour une resa créée
        Dim clientx = New RestClient()
        clientx.Timeout = -1
        Dim requestx = New RestRequest()
        requestx.AddHeader("Content-Type", "application/json")
        requestx.AddHeader("auth-token", Token)
        requestx.AddHeader("restaurantId", RestId)
        requestx.AddHeader("PublisherName", PublisherName)
        requestx.AddHeader("PublisherModelId", TBIdResa.Text)

        Dim statZ As String = ""
        If RBStatutC.Checked Then
            statZ = "confirmed"
        ElseIf RBStatutR.Checked Then
            statZ = "waiting"
        ElseIf RbStatutA.Checked Then
            statZ = "canceled"
        End If

        ' PUT sends the full booking to the booking address with force=1 for confirmed or waiting.
        ' Canceled sends only the status, to changeStatus. With no status nothing is sent.
        Select Case statZ
            Case "confirmed", "waiting"
                ' This body matches the one POST sends, so changing the booking field list means
                ' editing both places.
                Dim bodyx = New With {.comment = TBComm.Text, .country = TBPays.Text, .day = TBDate.Text, .nb_guests = TBCvt.Text, .email = TBMail.Text, .firstname = TBPrenom.Text, .lastname = TBNom.Text, .phone_number = TBTel.Text, .time = TBHeure.Text, .status = statZ}
                requestx.AddJsonBody(bodyx)
                requestx.Method = Method.PUT
                clientx.BaseUrl = New Uri($"{URL_ZC}/api/v1/bookings/{TBIdZC.Text}?force=1")
            Case "canceled"
                Dim bodyx = New With {.status = statZ}
                requestx.AddJsonBody(bodyx)
                requestx.Method = Method.PUT
                clientx.BaseUrl = New Uri($"{URL_ZC}/api/v1/bookings/{TBIdZC.Text}/changeStatus")
            Case Else

        End Select


        ' Same guard and three-line log as the POST and PATCH handlers.
        If clientx.BaseUrl Is Nothing Then Exit Sub
        TBReponse.Text += requestx.Method.ToString & vbCrLf
        TBReponse.Text += clientx.BaseUrl.ToString & vbCrLf
        Dim responsex As IRestResponse = clientx.Execute(requestx)
        TBReponse.Text += responsex.Content & vbCrLf
    End Sub
End Class
