' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which is not
' to be had here: only the members SelvoNix calls.
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Items.Add(d.Name)
            Next
        End Sub

        Public Property Drive() As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Dim i As Integer = FindStringExact(value)
                If i < 0 Then i = Items.Add(value)
                SelectedIndex = i
            End Set
        End Property
    End Class

    Public Class DirListBox
        Inherits ListBox

        Private m_Path As String = Directory.GetCurrentDirectory()
        Public Event Change As EventHandler

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                If Not Directory.Exists(value) Then Throw New DirectoryNotFoundException(value)
                m_Path = value
                Items.Clear()
                ' Only the subfolders' names are listed, where the real DirListBox also shows the
                ' folders from the root down to Path above them.
                For Each d As String In Directory.GetDirectories(value)
                    Items.Add(System.IO.Path.GetFileName(d))
                Next
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class FixedLengthString
        Private m_Value As String

        Public Sub New(ByVal Count As Integer)
            m_Value = New String(ChrW(0), Count)
        End Sub

        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                m_Value = If(v.Length >= m_Value.Length, v.Substring(0, m_Value.Length), v.PadRight(m_Value.Length))
            End Set
        End Property
    End Class

    Public Module Support
        Public Function GetItemString(ByVal List As ListControl, ByVal Index As Integer) As String
            Dim items As IList = If(TypeOf List Is ComboBox, CType(CType(List, ComboBox).Items, IList), CType(CType(List, ListBox).Items, IList))
            Return List.GetItemText(items(Index))
        End Function

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function
    End Module
End Namespace
