<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnOpenTest = New System.Windows.Forms.Button()
        Me.btnEditQueue = New System.Windows.Forms.Button()
        Me.lblTest = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOpenTest
        '
        Me.btnOpenTest.Location = New System.Drawing.Point(12, 12)
        Me.btnOpenTest.Name = "btnOpenTest"
        Me.btnOpenTest.Size = New System.Drawing.Size(120, 23)
        Me.btnOpenTest.TabIndex = 0
        Me.btnOpenTest.Text = "Open test..."
        Me.btnOpenTest.UseVisualStyleBackColor = True
        '
        'btnEditQueue
        '
        Me.btnEditQueue.Location = New System.Drawing.Point(138, 12)
        Me.btnEditQueue.Name = "btnEditQueue"
        Me.btnEditQueue.Size = New System.Drawing.Size(120, 23)
        Me.btnEditQueue.TabIndex = 1
        Me.btnEditQueue.Text = "Edit queue..."
        Me.btnEditQueue.UseVisualStyleBackColor = True
        '
        'lblTest
        '
        Me.lblTest.AutoSize = True
        Me.lblTest.Location = New System.Drawing.Point(12, 48)
        Me.lblTest.Name = "lblTest"
        Me.lblTest.Size = New System.Drawing.Size(0, 13)
        Me.lblTest.TabIndex = 2
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 121)
        Me.Controls.Add(Me.lblTest)
        Me.Controls.Add(Me.btnEditQueue)
        Me.Controls.Add(Me.btnOpenTest)
        Me.Name = "FMain"
        Me.Text = "AlveTor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOpenTest As Button
    Friend WithEvents btnEditQueue As Button
    Friend WithEvents lblTest As Label
End Class
