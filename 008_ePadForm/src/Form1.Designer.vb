<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.esCapture1 = New AxeSign3.AxesCapture()
        CType(Me.esCapture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(106, 230)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(198, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Click here to start sign"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'esCapture1
        '
        Me.esCapture1.Enabled = True
        Me.esCapture1.Location = New System.Drawing.Point(26, 30)
        Me.esCapture1.Name = "esCapture1"
        Me.esCapture1.OcxState = CType(resources.GetObject("esCapture1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.esCapture1.Size = New System.Drawing.Size(350, 126)
        Me.esCapture1.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 268)
        Me.Controls.Add(Me.esCapture1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Start Sign"
        CType(Me.esCapture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents esCapture1 As AxeSign3.AxesCapture

End Class
