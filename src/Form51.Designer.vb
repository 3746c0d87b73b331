Partial Class Form51
    Inherits Kumi

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button9 = Botan("ヒント")
        Me.Button17 = Botan("ヒント")
        Me.Button18 = Botan("ヒント")
        Me.Button19 = Botan("ヒント")
        Me.Button20 = Botan("ヒント")
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Form51"
        Me.Text = "Form51"
    End Sub
End Class
