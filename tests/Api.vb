<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The booking API stand-in from stubs/, started on a free 127.0.0.1 port, and the forms opened
''' as the program joins them: Form1 with its boxes filled for the stand-in, Form2 through Résa.
''' </summary>
Public Class Api
    Implements IDisposable

    Public Const Token As String = "test-token"
    Public Const RestaurantId As String = "42"
    Public ReadOnly Url As String
    ReadOnly listener As Net.HttpListener

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        listener = Stubs.BookingApi.Start(port, Token, RestaurantId)
        Url = $"http://127.0.0.1:{port}"
    End Sub

    Public Function OpenForm1() As Form1
        Dim form As New Form1()
        form.Show()
        form.txtURL.Text = Url
        form.txtID.Text = RestaurantId
        form.txtToken.Text = Token
        Return form
    End Function

    Public Shared Function OpenForm2(form1 As Form1) As Form2
        form1.BtShowResa.PerformClick()
        Return Application.OpenForms.OfType(Of Form2)().Single()
    End Function

    ''' <summary>
    ''' Creates a booking with Form2's POST and leaves its id in Id ZC, as a user would copy it.
    ''' </summary>
    Public Function Post(form2 As Form2, status As RadioButton) As JToken
        form2.TBIdZC.Text = ""
        status.Checked = True
        form2.BtPost.PerformClick()
        Dim booking = Stored().Last()
        form2.TBIdZC.Text = CStr(booking("id"))
        Return booking
    End Function

    ''' <summary>
    ''' What the stand-in holds now, read from it directly.
    ''' </summary>
    Public Function Stored() As JArray
        Using client As New Net.WebClient()
            client.Headers.Add("auth-token", Token)
            client.Headers.Add("restaurantId", RestaurantId)
            Return JObject.Parse(client.DownloadString(Url & "/api/v1/bookings?limit=100"))("data")
        End Using
    End Function

    ''' <summary>
    ''' Clicks a button whose handler shows modal message boxes, closing each one as it opens.
    ''' </summary>
    Public Shared Sub ClickPastMessages(button As Button)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each modal In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           modal.Close()
                                       Next
                                   End Sub
            timer.Start()
            button.PerformClick()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
        CloseForms()
    End Sub

    Public Shared Sub CloseForms()
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
    End Sub

End Class
