''' <summary>
''' Parses one trimmed input line into a command and its remaining text; a leading slash marks a
''' command word, and anything else becomes a "chat" command carrying the whole line.
''' </summary>
Public Class DataPacket

    Private _command As String
    Private _other As String

    Public ReadOnly Property Command() As String
        Get
            Return _command
        End Get
    End Property

    Default Public ReadOnly Property Arguments(ByVal count As Integer) As String()
        Get
            Dim separator() As Char = {" "c}
            ' Yields at most count pieces, so "a b c" with count 2 gives "a" and "b c".
            Return _other.Split(separator, count)
        End Get
    End Property

    Public Sub New(ByVal data As String)

        If data Is Nothing Then Throw New ArgumentNullException("data")

        data = data.Trim()

        ' Checked after Trim, so whitespace-only input is rejected too.
        If data = "" Then Throw New ArgumentNullException("data")

        If data.StartsWith("/") Then

            ' this is a command. separate the text into commnd + data
            Dim space As Integer = data.IndexOf(" ")

            If space = -1 Then
                ' no more text
                _command = data.Substring(1)
                _other = ""
            Else
                ' "/join room" has its space at 5, giving "join" and "room".
                _command = data.Substring(1, space - 1)
                _other = data.Substring(space + 1)
            End If

        Else

            _command = "chat"
            _other = data

        End If

    End Sub

End Class
