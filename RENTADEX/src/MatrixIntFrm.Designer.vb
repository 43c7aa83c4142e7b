<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatrixIntFrm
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
        Me.MatrixTrim1 = New RENTADEX.MatrixTrim
        Me.SuspendLayout()
        '
        'MatrixTrim1
        '
        Me.MatrixTrim1.Location = New System.Drawing.Point(3, 2)
        Me.MatrixTrim1.Name = "MatrixTrim1"
        Me.MatrixTrim1.Size = New System.Drawing.Size(838, 586)
        Me.MatrixTrim1.TabIndex = 0
        '
        'MatrixIntFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 592)
        Me.Controls.Add(Me.MatrixTrim1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MatrixIntFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatrixIntFrm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MatrixTrim1 As RENTADEX.MatrixTrim
End Class
