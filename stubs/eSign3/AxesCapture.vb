' Stand-in for the eSign3 signature pad's ActiveX control (AxeSign3.AxesCapture) and the pad itself:
' a plain WinForms control on which the signer draws with the mouse. Enter or a click on "OK"
' finishes (status 1); Escape or a click on "Cancel" cancels (status 0).
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO

Namespace AxeSign3
    Public Class _ICaptureEvents_SignCompleteStatusEvent
        Public bSignStatus As Integer

        Public Sub New(ByVal bSignStatus As Integer)
            Me.bSignStatus = bSignStatus
        End Sub
    End Class

    Public Class AxesCapture
        Inherits Control
        Implements ISupportInitialize

        Public Event SignCompleteStatus(ByVal sender As Object, ByVal e As _ICaptureEvents_SignCompleteStatusEvent)

        Private ReadOnly strokes As New List(Of List(Of Point))
        Private signing As Boolean

        ''' <summary>
        ''' Only stored here and never read, where a real AxHost control restores its ActiveX
        ''' control's saved properties from this state.
        ''' </summary>
        Public Property OcxState As AxHost.State

        Public Sub New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub StartSign()
            strokes.Clear()
            signing = True
            Invalidate()
        End Sub

        Public Function GetImageBytes(ByVal width As Integer, ByVal height As Integer, ByVal fileType As eSign3.FILETYPE, ByVal quality As Integer) As Byte()
            Using bm As New Bitmap(width, height, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(bm), pen As New Pen(Color.Black, 2)
                g.Clear(Color.White)
                g.ScaleTransform(CSng(width / Math.Max(1, ClientSize.Width)), CSng(height / Math.Max(1, ClientSize.Height)))
                DrawStrokes(g, pen)
                Using ms As New MemoryStream()
                    bm.Save(ms, If(fileType = eSign3.FILETYPE.FMT_JPG, ImageFormat.Jpeg, ImageFormat.Tiff))
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        Public Function GetSignData() As String
            Return String.Join(Environment.NewLine, strokes.Select(Function(s) String.Join(" ", s.Select(Function(p) p.X & "," & p.Y))))
        End Function

        Private Function OkBox() As Rectangle
            Return New Rectangle(ClientSize.Width - 50, ClientSize.Height - 22, 48, 20)
        End Function

        Private Function CancelBox() As Rectangle
            Return New Rectangle(ClientSize.Width - 110, ClientSize.Height - 22, 58, 20)
        End Function

        Private Sub Complete(ByVal status As Integer)
            If Not signing Then Return
            signing = False
            RaiseEvent SignCompleteStatus(Me, New _ICaptureEvents_SignCompleteStatusEvent(status))
        End Sub

        Private Sub DrawStrokes(ByVal g As Graphics, ByVal pen As Pen)
            For Each s In strokes
                If s.Count = 1 Then g.FillRectangle(Brushes.Black, s(0).X, s(0).Y, 2, 2)
                If s.Count > 1 Then g.DrawLines(pen, s.ToArray())
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawRectangle(Pens.Gray, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            e.Graphics.DrawRectangle(Pens.Gray, OkBox())
            e.Graphics.DrawString("OK", Font, Brushes.Black, OkBox().Location + New Size(4, 3))
            e.Graphics.DrawRectangle(Pens.Gray, CancelBox())
            e.Graphics.DrawString("Cancel", Font, Brushes.Black, CancelBox().Location + New Size(4, 3))
            Using pen As New Pen(Color.Black, 2)
                DrawStrokes(e.Graphics, pen)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If OkBox().Contains(e.Location) Then
                Complete(1)
            ElseIf CancelBox().Contains(e.Location) Then
                Complete(0)
            ElseIf signing AndAlso e.Button = MouseButtons.Left Then
                strokes.Add(New List(Of Point) From {e.Location})
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If signing AndAlso e.Button = MouseButtons.Left AndAlso strokes.Count > 0 Then
                strokes(strokes.Count - 1).Add(e.Location)
                Invalidate()
            End If
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.Enter OrElse keyData = Keys.Escape OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter Then Complete(1)
            If e.KeyCode = Keys.Escape Then Complete(0)
        End Sub
    End Class
End Namespace
