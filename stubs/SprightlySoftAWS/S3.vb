' Stand-in for the SprightlySoftAWS S3 library: MD5 of a file, the request URL, the AWS signature
' (version 2) and the PUT or GET of a file over HTTP. The appSettings key "S3Endpoint" (or else the
' environment variable S3_ENDPOINT), e.g. http://127.0.0.1:4566, sends every request to that
' server (path style) instead of the endpoint the caller names.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

Namespace SprightlySoftAWS.S3

    Public Class CalculateHash
        Public Property ErrorNumber As Integer

        Public Function CalculateMD5FromFile(ByVal LocalFileName As String) As String
            Try
                Using md5 As MD5 = MD5.Create(), fs As FileStream = File.OpenRead(LocalFileName)
                    ErrorNumber = 0
                    Return Convert.ToBase64String(md5.ComputeHash(fs))
                End Using
            Catch ex As Exception
                ErrorNumber = 1000
                Return ""
            End Try
        End Function
    End Class

    Public MustInherit Class S3Transfer
        Public Function BuildS3RequestURL(ByVal UseSSL As Boolean, ByVal RequestEndpoint As String, ByVal BucketName As String, ByVal KeyName As String, ByVal QueryString As String) As String
            Dim root As String = System.Configuration.ConfigurationManager.AppSettings("S3Endpoint")
            If String.IsNullOrEmpty(root) Then root = Environment.GetEnvironmentVariable("S3_ENDPOINT")
            If String.IsNullOrEmpty(root) Then root = If(UseSSL, "https://", "http://") & RequestEndpoint
            Dim url As String = root.TrimEnd("/"c) & "/" & BucketName & "/" & Uri.EscapeDataString(KeyName).Replace("%2F", "/")
            If Not String.IsNullOrEmpty(QueryString) Then url &= "?" & QueryString
            Return url
        End Function

        Public Function GetS3AuthorizationValue(ByVal RequestURL As String, ByVal RequestMethod As String, ByVal ExtraRequestHeaders As Dictionary(Of String, String), ByVal AWSAccessKeyId As String, ByVal AWSSecretAccessKey As String) As String
            Dim h As New SortedDictionary(Of String, String)(StringComparer.Ordinal)
            For Each kv As KeyValuePair(Of String, String) In ExtraRequestHeaders
                h(kv.Key.ToLowerInvariant()) = kv.Value.Trim()
            Next
            Dim sb As New StringBuilder()
            sb.Append(RequestMethod).Append(vbLf)
            sb.Append(Value(h, "content-md5")).Append(vbLf).Append(Value(h, "content-type")).Append(vbLf)
            sb.Append(If(h.ContainsKey("x-amz-date"), "", Value(h, "date"))).Append(vbLf)
            For Each kv As KeyValuePair(Of String, String) In h
                If kv.Key.StartsWith("x-amz-") Then sb.Append(kv.Key).Append(":").Append(kv.Value).Append(vbLf)
            Next
            Dim p As Integer = RequestURL.IndexOf("/"c, RequestURL.IndexOf("://") + 3)
            ' The whole path and query string are signed as the resource. S3 version 2 signing
            ' keeps only its listed sub-resources from the query, such as acl or versionId, so any
            ' other query parameter gives a signature different from the one S3 computes.
            sb.Append(If(p < 0, "/", RequestURL.Substring(p)))
            Using hmac As New HMACSHA1(Encoding.UTF8.GetBytes(AWSSecretAccessKey))
                Return "AWS " & AWSAccessKeyId & ":" & Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes(sb.ToString())))
            End Using
        End Function

        Private Shared Function Value(ByVal h As IDictionary(Of String, String), ByVal key As String) As String
            Return If(h.ContainsKey(key), h(key), "")
        End Function

        Protected Shared Function CreateRequest(ByVal RequestURL As String, ByVal RequestMethod As String, ByVal ExtraRequestHeaders As Dictionary(Of String, String)) As HttpWebRequest
            Dim req As HttpWebRequest = CType(WebRequest.Create(RequestURL), HttpWebRequest)
            req.Method = RequestMethod
            For Each kv As KeyValuePair(Of String, String) In ExtraRequestHeaders
                If String.Equals(kv.Key, "Content-Type", StringComparison.OrdinalIgnoreCase) Then
                    req.ContentType = kv.Value
                Else
                    req.Headers.Add(kv.Key, kv.Value)
                End If
            Next
            Return req
        End Function
    End Class

    Public Class Upload
        Inherits S3Transfer

        Public Function UploadFile(ByVal RequestURL As String, ByVal RequestMethod As String, ByVal ExtraRequestHeaders As Dictionary(Of String, String), ByVal LocalFileName As String) As Boolean
            Try
                Dim req As HttpWebRequest = CreateRequest(RequestURL, RequestMethod, ExtraRequestHeaders)
                Using fs As FileStream = File.OpenRead(LocalFileName)
                    req.ContentLength = fs.Length
                    Using rs As Stream = req.GetRequestStream()
                        fs.CopyTo(rs)
                    End Using
                End Using
                Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
                    Return CInt(resp.StatusCode) \ 100 = 2
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public Class Download
        Inherits S3Transfer

        Public Function DownloadFile(ByVal RequestURL As String, ByVal RequestMethod As String, ByVal ExtraRequestHeaders As Dictionary(Of String, String), ByVal LocalFileName As String, ByVal ResumeDownload As Boolean) As Boolean
            Try
                Dim req As HttpWebRequest = CreateRequest(RequestURL, RequestMethod, ExtraRequestHeaders)
                Dim append As Boolean = ResumeDownload AndAlso File.Exists(LocalFileName)
                If append Then req.AddRange(New FileInfo(LocalFileName).Length)
                Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse), rs As Stream = resp.GetResponseStream(),
                      fs As New FileStream(LocalFileName, If(append, FileMode.Append, FileMode.Create))
                    rs.CopyTo(fs)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
