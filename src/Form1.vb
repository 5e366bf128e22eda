' Fetches one day of reservation bookings from a REST endpoint, shows the raw JSON text, and can
' turn that text into a grid. The fetch button sends a GET request with connection values from the
' three text boxes when all are filled, or from this class's fields otherwise. The parse button
' reads whatever is in TextBox1, so a fetch or pasted JSON must come first.
Imports System.IO
Imports System.Net
Imports Newtonsoft
Imports Newtonsoft.Json

Public Class Form1
    ''' <summary>
    ''' Fallback connection values, used only when at least one of the three text boxes is empty.
    ''' </summary>
    Public URL_ZC As String = "https://preapi.zenchef.io"
    Public Token As String = "YOUR_AUTH_TOKEN"
    Public RestId As String = "YOUR_RESTAURANT_ID"
    Public PublisherName As String = "YOUR_PUBLISHER_NAME"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BtRecup_Click(sender As Object, e As EventArgs) Handles BtRecup.Click
        Dim webRequest As System.Net.HttpWebRequest
        Dim Webresponse As System.Net.HttpWebResponse
        Dim Default_Command As String = "/api/v1/bookings"
        ' Keeps only the reservation type and returns page 1 with up to 100 rows, sorted by day
        ' ascending; no further pages are requested.
        Dim First_Filter As String = "?filters[0][field]=reservation_type&filters[0][operator]==&filters[0][value]=reservation&limit=100&page=1&sort[field]=day&sort[order]=asc"

        Dim Scnd_Filter As String = "&filters[1][field]=day&filters[1][operator]==&filters[1][value]="
        Dim Scnd_Filter_End As String
        ' The picker's date, formatted as yyyy-MM-dd, becomes the value of filter 1, so only
        ' bookings on that one day match.
        Scnd_Filter_End = Format(DTPFrom.Value, "yyyy-MM-dd")
        MessageBox.Show(DTPFrom.Value & " - " & Scnd_Filter_End)
        Scnd_Filter += Scnd_Filter_End
        MessageBox.Show(DTPFrom.Value & " - " & Scnd_Filter_End & " - " & Scnd_Filter)
        ' All three boxes must be non-empty; otherwise every value comes from the fields, never a
        ' mix.
        If txtURL.Text <> "" And txtID.Text <> "" And txtToken.Text <> "" Then
            webRequest = System.Net.WebRequest.Create(txtURL.Text & Default_Command & First_Filter & Scnd_Filter)
            webRequest.Method = "GET"
            webRequest.Headers.Add("auth-token", txtToken.Text)
            webRequest.Headers.Add("restaurantId", txtID.Text)
        Else
            webRequest = System.Net.WebRequest.Create(URL_ZC & Default_Command & First_Filter & Scnd_Filter)
            webRequest.Method = "GET"
            webRequest.Headers.Add("auth-token", Token)
            webRequest.Headers.Add("restaurantId", RestId)
        End If

        ' A non-success status raises a WebException here, so the status line below is written
        ' only for successful replies.
        Webresponse = webRequest.GetResponse()
        TextBox2.Text += Webresponse.StatusCode & vbNewLine

        Dim objReader As New System.IO.StreamReader(Webresponse.GetResponseStream())
        Dim str As String
        str = objReader.ReadToEnd()
        Webresponse.Close()
        TextBox1.Text = str

    End Sub

    Private Sub BtShowResa_Click(sender As Object, e As EventArgs) Handles BtShowResa.Click
        ' Same rule as Récupération: Form2 takes the three boxes only when all are filled.
        If txtURL.Text <> "" And txtID.Text <> "" And txtToken.Text <> "" Then
            Form2.URL_ZC = txtURL.Text
            Form2.RestId = txtID.Text
            Form2.Token = txtToken.Text
        End If
        Form2.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Jsonstring As String = TextBox1.Text
        Dim objStock As Module1.Example = JsonConvert.DeserializeObject(Of Module1.Example)(Jsonstring)
        ' If deserialization gives Nothing, the null-conditional clears the grid's source instead
        ' of throwing.
        DataGridView1.DataSource = objStock?.Data
    End Sub
End Class
