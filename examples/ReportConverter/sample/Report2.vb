' Builds a report whose layout comes from Report2.rpx, found through the report's own type, when
' the constructor runs. It then takes the detail section by name and its two text boxes by
' position into fields.
Imports DataDynamics.ActiveReports

Public Class Report2
    Inherits ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeReport()
    End Sub

#Region "ActiveReports Designer generated code"
    Private detail As DataDynamics.ActiveReports.Detail = Nothing
    Private txtTitle As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtPrice As DataDynamics.ActiveReports.TextBox = Nothing
    Public Sub InitializeReport()
        Me.LoadLayout(Me.GetType, "Report2.rpx")
        Me.detail = CType(Me.Sections("detail"), DataDynamics.ActiveReports.Detail)
        ' The text boxes are taken by index, so reordering the controls in Report2.rpx swaps these
        ' two fields or breaks their casts.
        Me.txtTitle = CType(Me.detail.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txtPrice = CType(Me.detail.Controls(1), DataDynamics.ActiveReports.TextBox)
    End Sub
#End Region
End Class
