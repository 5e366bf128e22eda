' Stand-in for the booking API that Form1 and Form2 call, so that they can run on this machine.
' It serves, on 127.0.0.1 only, the bookings paths the forms use and keeps the bookings in memory.
' Usage: mono BookingApi.exe PORT AUTH_TOKEN RESTAURANT_ID
Public Module BookingApi

    ReadOnly Statuses As String() = {"waiting", "confirmed", "canceled"}

    Sub Main(args As String())
        Start(CInt(args(0)), args(1), args(2))
        Console.WriteLine($"Booking API stand-in on http://127.0.0.1:{args(0)}/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens on the port and answers each request on a background thread, with its own store.
    ''' </summary>
    Public Function Start(port As Integer, token As String, restaurantId As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add($"http://127.0.0.1:{port}/")
        listener.Start()
        Dim bookings As New List(Of JObject)
        Dim serving As New Threading.Thread(
            Sub()
                While listener.IsListening
                    Dim context As HttpListenerContext
                    Try
                        context = listener.GetContext()
                    Catch ex As Exception
                        Exit While
                    End Try
                    Answer(context, bookings, token, restaurantId)
                End While
            End Sub) With {.IsBackground = True}
        serving.Start()
        Return listener
    End Function

    Sub Answer(context As HttpListenerContext, bookings As List(Of JObject), token As String, restaurantId As String)
        Dim request = context.Request
        Dim status As Integer = 200
        Dim reply As JToken
        If request.Headers("auth-token") <> token OrElse request.Headers("restaurantId") <> restaurantId Then
            status = 401
            reply = Message("Unauthorized: wrong auth-token or restaurantId")
        Else
            Dim path = request.Url.AbsolutePath.TrimEnd("/"c)
            Dim body As JObject = Nothing
            If request.HasEntityBody Then
                Using reader As New IO.StreamReader(request.InputStream)
                    body = JsonConvert.DeserializeObject(Of JObject)(reader.ReadToEnd(), New JsonSerializerSettings With {.DateParseHandling = DateParseHandling.None})
                End Using
            End If
            If body Is Nothing Then body = New JObject()
            ' parts: "", "api", "v1", "bookings"[, id[, action]]
            Dim parts = path.Split("/"c)
            Dim booking = bookings.FirstOrDefault(Function(b) parts.Length > 4 AndAlso CStr(b("id")) = parts(4))
            Dim action = If(parts.Length = 6, parts(5), "")
            If parts.Length < 4 OrElse parts.Length > 6 OrElse String.Join("/", parts.Take(4)) <> "/api/v1/bookings" Then
                status = 404
                reply = Message($"Unknown path {path}")
            ElseIf parts.Length = 4 AndAlso request.HttpMethod = "GET" Then
                reply = List(bookings, Query(request.Url.Query))
                If reply("data") Is Nothing Then status = 422
            ElseIf parts.Length = 4 AndAlso request.HttpMethod = "POST" Then
                status = CheckStatus(body)
                If status = 200 Then
                    booking = New JObject From {{"id", bookings.Select(Function(b) CInt(b("id"))).DefaultIfEmpty(0).Max() + 1}}
                    booking.Merge(body)
                    booking("restaurant_id") = restaurantId
                    booking("reservation_type") = "reservation"
                    booking("created_at") = Stamp()
                    booking("updated_at") = Stamp()
                    booking("status_updated_at") = Stamp()
                    booking("tables") = New JArray()
                    bookings.Add(booking)
                End If
                reply = If(status = 200, booking, Message($"Invalid status {body("status")}"))
            ElseIf booking Is Nothing Then
                status = 404
                reply = Message($"No booking at {path} for {request.HttpMethod}")
            ElseIf action = "" AndAlso request.HttpMethod = "PUT" OrElse action = "changeStatus" AndAlso (request.HttpMethod = "PATCH" OrElse request.HttpMethod = "PUT") Then
                status = CheckStatus(body)
                If status = 200 AndAlso action = "" Then
                    For Each field In body.Properties()
                        booking(field.Name) = field.Value
                    Next
                ElseIf status = 200 Then
                    booking("status") = body("status")
                    booking("status_updated_at") = Stamp()
                End If
                If status = 200 Then booking("updated_at") = Stamp()
                reply = If(status = 200, booking, Message($"Invalid status {body("status")}"))
            ElseIf action = "changeTable" AndAlso request.HttpMethod = "PATCH" Then
                booking("tables") = New JArray(New JObject From {{"name", body("table")}})
                booking("updated_at") = Stamp()
                reply = booking
            Else
                status = 404
                reply = Message($"No route for {request.HttpMethod} {path}")
            End If
        End If
        Dim bytes = Text.Encoding.UTF8.GetBytes(reply.ToString(Formatting.None))
        context.Response.StatusCode = status
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Function Stamp() As String
        Return Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    Function Message(text As String) As JObject
        Return New JObject From {{"message", text}}
    End Function

    Function CheckStatus(body As JObject) As Integer
        Return If(Statuses.Contains(CStr(body("status"))), 200, 422)
    End Function

    ''' <summary>
    ''' Splits the raw query at the first "=" of each pair, so "filters[0][operator]==" gives "=".
    ''' </summary>
    Function Query(raw As String) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For Each pair In raw.TrimStart("?"c).Split({"&"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim at = pair.IndexOf("="c)
            If at < 0 Then at = pair.Length
            values(Uri.UnescapeDataString(pair.Substring(0, at))) = Uri.UnescapeDataString(pair.Substring(Math.Min(at + 1, pair.Length)))
        Next
        Return values
    End Function

    Function List(bookings As List(Of JObject), query As Dictionary(Of String, String)) As JToken
        Dim found As IEnumerable(Of JObject) = bookings
        Dim i = 0
        While query.ContainsKey($"filters[{i}][field]")
            Dim field = query($"filters[{i}][field]")
            Dim value = query($"filters[{i}][value]")
            If query($"filters[{i}][operator]") <> "=" Then Return Message($"Unsupported operator {query($"filters[{i}][operator]")}")
            found = found.Where(Function(b) CStr(b(field)) = value).ToList()
            i += 1
        End While
        If query.ContainsKey("sort[field]") Then
            Dim field = query("sort[field]")
            If query.ContainsKey("sort[order]") AndAlso query("sort[order]") = "desc" Then
                found = found.OrderByDescending(Function(b) CStr(b(field)), StringComparer.Ordinal)
            Else
                found = found.OrderBy(Function(b) CStr(b(field)), StringComparer.Ordinal)
            End If
        End If
        Dim limit = If(query.ContainsKey("limit"), CInt(query("limit")), 15)
        Dim page = If(query.ContainsKey("page"), CInt(query("page")), 1)
        Dim total = found.Count()
        Dim pages = CInt(Math.Ceiling(total / limit))
        Dim data As New JArray(found.Skip((page - 1) * limit).Take(limit))
        Return New JObject From {
            {"data", data},
            {"paginator", New JObject From {
                {"total", total}, {"count", data.Count}, {"limit", limit}, {"current_page", page}, {"total_pages", pages},
                {"next_page", If(page < pages, New JValue(page + 1), JValue.CreateNull())},
                {"previous_page", If(page > 1, New JValue(page - 1), JValue.CreateNull())}}}}
    End Function

End Module
