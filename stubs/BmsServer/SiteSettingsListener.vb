' Stand-in for the BMS server's HTTPS site-settings endpoint: GET /settings over TLS 1.2 with a
' self-signed certificate made at first start (PFX and PEM in the data folder).
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports MonoX509 = Mono.Security.X509

Public Class SiteSettingsListener
	Private Const PfxPassword As String = "bms-stand-in"
	Private Shared Certificate As X509Certificate2

	' Makes the certificate when the data folder has none (every start, --add-user included).
	Public Shared Sub EnsureCertificate()
		Dim s = ServerProgram.Settings
		If Not File.Exists(s.CertificatePfx) Then MakeCertificate(s.CertificatePfx, s.CertificatePem)
	End Sub

	Public Shared Sub Start()
		Dim s = ServerProgram.Settings
		Certificate = New X509Certificate2(s.CertificatePfx, PfxPassword, X509KeyStorageFlags.Exportable)
		Dim listener As New TcpListener(IPAddress.Parse(s.Address), s.SettingsPort)
		listener.Start()
		Dim t As New Thread(Sub()
								Do
									Dim client = listener.AcceptTcpClient()
									ThreadPool.QueueUserWorkItem(Sub() Serve(client))
								Loop
							End Sub) With {.IsBackground = True}
		t.Start()
	End Sub

	Private Shared Sub MakeCertificate(pfxFile As String, pemFile As String)
		' Mono reads no private key back from about one PFX in fifty that it writes (the settings endpoint
		' then fails every handshake), so the key and certificate are made again until it does.
		Dim raw As Byte()
		Do
			Dim rsa As New RSACryptoServiceProvider(2048)
			Dim serial = Guid.NewGuid().ToByteArray()
			serial(0) = CByte(serial(0) And &H7F)
			' Each certificate gets a name of its own, so that trust stores (which file certificates by
			' a hash of the name) keep every one made on this machine apart.
			Dim name = $"CN=localhost, OU={New Guid(serial):N}"
			Dim builder As New MonoX509.X509CertificateBuilder(3) With {
				.SerialNumber = serial, .IssuerName = name, .SubjectName = name,
				.NotBefore = DateTime.UtcNow.AddDays(-1), .NotAfter = DateTime.UtcNow.AddYears(10),
				.SubjectPublicKey = rsa, .Hash = "SHA256"}
			builder.Extensions.Add(New MonoX509.Extensions.BasicConstraintsExtension() With {.CertificateAuthority = True})
			builder.Extensions.Add(New MonoX509.Extensions.SubjectAltNameExtension(Nothing, {"localhost"}, {"127.0.0.1", ServerProgram.Settings.Address}.Distinct().ToArray(), Nothing))
			raw = builder.Sign(rsa)
			Dim p12 As New MonoX509.PKCS12() With {.Password = PfxPassword}
			p12.AddCertificate(New MonoX509.X509Certificate(raw))
			p12.AddPkcs8ShroudedKeyBag(rsa)
			p12.SaveToFile(pfxFile)
		Loop While New X509Certificate2(pfxFile, PfxPassword, X509KeyStorageFlags.Exportable).PrivateKey Is Nothing
		File.WriteAllText(pemFile, "-----BEGIN CERTIFICATE-----" & vbLf & Convert.ToBase64String(raw, Base64FormattingOptions.InsertLineBreaks).Replace(vbCrLf, vbLf) & vbLf & "-----END CERTIFICATE-----" & vbLf)
		ServerProgram.Log($"Made the self-signed certificate {pemFile}; trust it with: cert-sync --user {pemFile}")
	End Sub

	Public Shared Function SiteXml() As String
		Dim s = ServerProgram.Settings
		Return New XElement("RemoteSiteSetting",
			New XElement("Title", s.Title), New XElement("DbCode", s.DbCode),
			New XElement("Http", New XElement("Address", s.Address), New XElement("Port", s.HttpPort)),
			New XElement("LiteHttp", New XElement("Address", s.Address), New XElement("Port", s.LiteHttpPort))).ToString()
	End Function

	Private Shared Sub Serve(client As TcpClient)
		Try
			Using ssl As New SslStream(client.GetStream(), False)
				ssl.AuthenticateAsServer(Certificate, False, SslProtocols.Tls12, False)
				Dim reader As New StreamReader(ssl, Text.Encoding.ASCII)
				Dim requestLine = reader.ReadLine()
				While Not String.IsNullOrEmpty(reader.ReadLine())
				End While
				Dim parts = If(requestLine, "").Split(" "c)
				Dim ok = parts.Length >= 2 AndAlso parts(0) = "GET" AndAlso parts(1).TrimEnd("/"c) = "/settings"
				Dim body = Text.Encoding.UTF8.GetBytes(If(ok, SiteXml(), "Not found"))
				Dim head = $"HTTP/1.1 {If(ok, "200 OK", "404 Not Found")}{vbCrLf}Content-Type: {If(ok, "application/xml", "text/plain")}; charset=utf-8{vbCrLf}Content-Length: {body.Length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}"
				Dim headBytes = Text.Encoding.ASCII.GetBytes(head)
				ssl.Write(headBytes, 0, headBytes.Length)
				ssl.Write(body, 0, body.Length)
				ssl.Flush()
				ServerProgram.Log($"GET https {requestLine} from {client.Client.RemoteEndPoint}: {If(ok, 200, 404)}")
			End Using
			client.Close()
		Catch ex As Exception
			ServerProgram.Log("Settings endpoint: " & ex.Message)
		End Try
	End Sub
End Class
