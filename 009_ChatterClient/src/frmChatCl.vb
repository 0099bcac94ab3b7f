Public Class frmChatCl

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode <> Keys.Enter Then Return
        e.SuppressKeyPress = True

        ' A blank line makes DataPacket throw; the error goes on to MyApplication_UnhandledException.
        Dim packet As New DataPacket(TextBox1.Text)
        ListBox1.Items.Add(packet.Command & ": " & String.Join(" | ", packet(2)))
        TextBox1.Clear()
    End Sub
End Class
