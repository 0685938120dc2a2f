' Stand-ins for the servers that the program talks to, answered by host name on 127.0.0.1
' (api.example on 127.0.0.2, whose port 1337 takes HTTPS):
' the licence server (Strapi-style REST, which always refuses), billing (ePayco, always unpaid),
' search (Google), WhatsApp Web's chat list and the public IP service (ipify).
' Usage: Servers CERT.pfx LICENCIAS.json BUSQUEDA.json CHATS.json
Imports System.Text.RegularExpressions
Imports System.Net.WebUtility

Module Program
    Private colecciones As JsonObject
    Private paginas As JsonArray
    Private chats As JsonArray
    Private ReadOnly tokens As New HashSet(Of String)
    Private ReadOnly pagos As New List(Of JsonObject)

    Sub Main(args As String())
        colecciones = JsonNode.Parse(File.ReadAllText(args(1))).AsObject()
        paginas = JsonNode.Parse(File.ReadAllText(args(2))).AsArray()
        chats = JsonNode.Parse(File.ReadAllText(args(3))).AsArray()

        Dim builder = WebApplication.CreateBuilder()
        builder.WebHost.ConfigureKestrel(Sub(o)
                                             o.Listen(IPAddress.Loopback, 80)
                                             o.Listen(IPAddress.Loopback, 1337)
                                             o.Listen(IPAddress.Parse("127.0.0.2"), 1337, Sub(l) l.UseHttps(args(0)))
                                             o.Listen(IPAddress.Loopback, 443, Sub(l) l.UseHttps(args(0)))
                                         End Sub)
        Dim app = builder.Build()
        app.Run(New RequestDelegate(AddressOf Atender))
        app.Run()
    End Sub

    Private Function Atender(ctx As HttpContext) As Task
        Select Case ctx.Request.Host.Host
            Case "strapi.licencias.example", "api.example"
                Return Licencias(ctx)
            Case "apify.epayco.co"
                Return Epayco(ctx)
            Case "www.google.com"
                Return Html(ctx, Busqueda(ctx.Request))
            Case "web.whatsapp.com"
                Return Html(ctx, ListaDeChats())
            Case "api.ipify.org"
                Return ctx.Response.WriteAsync(ctx.Connection.RemoteIpAddress.MapToIPv4().ToString())
        End Select
        ctx.Response.StatusCode = 404
        Return Task.CompletedTask
    End Function

    Private Function Html(ctx As HttpContext, cuerpo As String) As Task
        ctx.Response.ContentType = "text/html; charset=utf-8"
        Return ctx.Response.WriteAsync($"<!DOCTYPE html><html><body>{cuerpo}</body></html>")
    End Function

    ' GET /api/{coleccion}?filters[campo][$eq]=valor y PUT /api/{coleccion}/{id} con {"data":{..}}
    Private Async Function Licencias(ctx As HttpContext) As Task
        Dim partes = ctx.Request.Path.Value.Trim("/"c).Split("/"c)
        Dim registros = colecciones(partes(1))?.AsArray()
        If partes(0) <> "api" OrElse registros Is Nothing Then
            ctx.Response.StatusCode = 404
            Return
        End If
        If ctx.Request.Method = "PUT" Then
            Dim registro = registros.FirstOrDefault(Function(r) r("id").ToString() = partes(2))
            If registro Is Nothing Then
                ctx.Response.StatusCode = 404
                Return
            End If
            Dim cambios = JsonNode.Parse(Await New StreamReader(ctx.Request.Body).ReadToEndAsync())("data").AsObject()
            For Each campo In cambios.ToList()
                registro(campo.Key) = campo.Value?.DeepClone()
            Next
            Await ctx.Response.WriteAsJsonAsync(New JsonObject From {{"data", Respuesta(partes(1), registro)}})
            Return
        End If
        Dim filtros As New Dictionary(Of String, String)
        For Each par In ctx.Request.Query
            ' Only equality filters are read, with or without [$eq]; other Strapi operators such
            ' as $contains are skipped and do not narrow the result.
            Dim m = Regex.Match(par.Key, "^filters\[([^\]]+)\](\[\$eq\])?$")
            If m.Success Then filtros(m.Groups(1).Value) = par.Value.ToString()
        Next
        Dim elegidos = registros.Where(Function(r) filtros.All(Function(f) r(f.Key) IsNot Nothing AndAlso r(f.Key).ToString() = f.Value))
        Await ctx.Response.WriteAsJsonAsync(New JsonObject From {{"data", New JsonArray(elegidos.Select(Function(r) Respuesta(partes(1), r)).ToArray())}})
    End Function

    Private Function Respuesta(coleccion As String, registro As JsonNode) As JsonNode
        Dim atributos = registro.DeepClone().AsObject()
        atributos.Remove("id")
        If coleccion = "licencias" Then
            ' Un servidor de licencias sustituto nunca concede acceso
            atributos("status") = False
            atributos("canAccess") = False
        End If
        Return New JsonObject From {{"id", registro("id").DeepClone()}, {"attributes", atributos}}
    End Function

    ' POST /login/mail, POST /collection/link/create y la página de cada pago, siempre pendiente
    Private Async Function Epayco(ctx As HttpContext) As Task
        Dim auth As String = ctx.Request.Headers.Authorization.ToString()
        Dim ruta As String = ctx.Request.Path.Value
        ' Any Basic credentials pass as long as a public_key header is present; ePayco checks
        ' them.
        If ruta = "/login/mail" AndAlso auth.StartsWith("Basic ") AndAlso ctx.Request.Headers.ContainsKey("public_key") Then
            Dim token = Guid.NewGuid().ToString("N")
            SyncLock tokens
                tokens.Add(token)
            End SyncLock
            Await ctx.Response.WriteAsJsonAsync(New JsonObject From {{"token", token}})
        ElseIf ruta = "/collection/link/create" AndAlso auth.StartsWith("Bearer ") AndAlso tokens.Contains(auth.Substring(7)) Then
            Dim pedido = JsonNode.Parse(Await New StreamReader(ctx.Request.Body).ReadToEndAsync())
            Dim pago As JsonObject
            SyncLock pagos
                pago = New JsonObject From {{"id", pagos.Count + 1}, {"amount", pedido("amount")?.DeepClone()},
                    {"currency", pedido("currency")?.DeepClone()}, {"title", pedido("title")?.DeepClone()},
                    {"routeLink", $"https://apify.epayco.co/pago/{pagos.Count + 1}"}}
                pagos.Add(pago)
            End SyncLock
            Await ctx.Response.WriteAsJsonAsync(New JsonObject From {{"success", True}, {"data", pago.DeepClone()}})
        ElseIf ruta.StartsWith("/pago/") AndAlso ctx.Request.Method = "GET" Then
            Dim pago = pagos.FirstOrDefault(Function(p) ruta = $"/pago/{p("id")}")
            If pago Is Nothing Then
                ctx.Response.StatusCode = 404
            Else
                Await Html(ctx, $"<h1>{HtmlEncode(pago("title").ToString())}</h1><p>amount: {HtmlEncode(pago("amount").ToString())}</p><p>currency: {HtmlEncode(pago("currency").ToString())}</p><p>estado: Pendiente</p>")
            End If
        Else
            ctx.Response.StatusCode = 401
        End If
    End Function

    ' /search?q=..&start=N: las páginas del sitio de site: que contienen las demás palabras, 10 por página
    Private Function Busqueda(pedido As HttpRequest) As String
        Dim palabras = pedido.Query("q").ToString().Split(" "c, StringSplitOptions.RemoveEmptyEntries)
        Dim sitio = palabras.FirstOrDefault(Function(p) p.StartsWith("site:"))?.Substring(5)
        Dim resto = palabras.Where(Function(p) Not p.StartsWith("site:")).ToList()
        Dim inicio As Integer = 0
        Integer.TryParse(pedido.Query("start").ToString(), inicio)
        Dim hallados = paginas.Where(Function(p)
                                         Dim host = New Uri(p("url").ToString()).Host
                                         Dim texto = p("title").ToString() & " " & p("text").ToString()
                                         Return (sitio Is Nothing OrElse host = sitio OrElse host.EndsWith("." & sitio)) AndAlso
                                             resto.All(Function(w) texto.Contains(w, StringComparison.OrdinalIgnoreCase))
                                     End Function)
        Return String.Concat(hallados.Skip(inicio).Take(10).Select(Function(p) $"<div class=""g""><a href=""{HtmlEncode(p("url").ToString())}""><h3>{HtmlEncode(p("title").ToString())}</h3></a><cite>{HtmlEncode(p("url").ToString())}</cite><span>{HtmlEncode(p("text").ToString())}</span></div>"))
    End Function

    ' La lista de chats, del más reciente al más antiguo
    Private Function ListaDeChats() As String
        Dim orden = chats.OrderByDescending(Function(c) DateTime.Parse(c("time").ToString()))
        ' Served as static HTML with each phone in plain text, whereas WhatsApp Web builds its
        ' chat list with JavaScript after a QR-code login.
        Return String.Concat(orden.Select(Function(c) $"<div class=""chat""><span class=""phone"">{HtmlEncode(c("phone").ToString())}</span> <span class=""name"">{HtmlEncode(c("name").ToString())}</span> <span class=""message"">{HtmlEncode(c("message").ToString())}</span> <span class=""time"">{DateTime.Parse(c("time").ToString()):dd/MM/yyyy HH:mm}</span></div>"))
    End Function
End Module
