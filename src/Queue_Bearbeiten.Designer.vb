<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Queue_Bearbeiten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lvAllTests = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvHPTests = New System.Windows.Forms.ListView()
        Me.addHPSingle = New System.Windows.Forms.Button()
        Me.addHPAll = New System.Windows.Forms.Button()
        Me.deleteHPSingle = New System.Windows.Forms.Button()
        Me.deleteHPAll = New System.Windows.Forms.Button()
        Me.High_Priority = New System.Windows.Forms.Label()
        Me.addLPSingle = New System.Windows.Forms.Button()
        Me.addLPAll = New System.Windows.Forms.Button()
        Me.deleteLPSingle = New System.Windows.Forms.Button()
        Me.deleteLPAll = New System.Windows.Forms.Button()
        Me.Low_Priority = New System.Windows.Forms.Label()
        Me.lvLPTests = New System.Windows.Forms.ListView()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.Schließen = New System.Windows.Forms.Button()
        Me.Info = New System.Windows.Forms.ToolTip(Me.components)
        Me.Speichern = New System.Windows.Forms.Button()
        Me.Error_Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lvAllTests, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lvHPTests, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.addHPSingle, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.addHPAll, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.deleteHPSingle, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.deleteHPAll, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.High_Priority, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.addLPSingle, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.addLPAll, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.deleteLPSingle, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.deleteLPAll, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Low_Priority, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lvLPTests, 2, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999999!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(728, 388)
        Me.TableLayoutPanel1.TabIndex = 12
        Me.Info.SetToolTip(Me.TableLayoutPanel1, "Hallo")
        '
        'lvAllTests
        '
        Me.lvAllTests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvAllTests.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lvAllTests.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvAllTests.GridLines = True
        Me.lvAllTests.Location = New System.Drawing.Point(0, 0)
        Me.lvAllTests.Margin = New System.Windows.Forms.Padding(0)
        Me.lvAllTests.Name = "lvAllTests"
        Me.TableLayoutPanel1.SetRowSpan(Me.lvAllTests, 10)
        Me.lvAllTests.Size = New System.Drawing.Size(291, 388)
        Me.lvAllTests.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvAllTests.TabIndex = 0
        Me.lvAllTests.UseCompatibleStateImageBehavior = False
        Me.lvAllTests.View = System.Windows.Forms.View.Tile
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 400
        '
        'lvHPTests
        '
        Me.lvHPTests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvHPTests.Location = New System.Drawing.Point(436, 38)
        Me.lvHPTests.Margin = New System.Windows.Forms.Padding(0)
        Me.lvHPTests.Name = "lvHPTests"
        Me.TableLayoutPanel1.SetRowSpan(Me.lvHPTests, 4)
        Me.lvHPTests.Size = New System.Drawing.Size(292, 152)
        Me.lvHPTests.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvHPTests.TabIndex = 1
        Me.lvHPTests.UseCompatibleStateImageBehavior = False
        Me.lvHPTests.View = System.Windows.Forms.View.List
        '
        'addHPSingle
        '
        Me.addHPSingle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.addHPSingle.Location = New System.Drawing.Point(294, 41)
        Me.addHPSingle.Name = "addHPSingle"
        Me.addHPSingle.Size = New System.Drawing.Size(139, 32)
        Me.addHPSingle.TabIndex = 2
        Me.addHPSingle.Text = ">"
        Me.Info.SetToolTip(Me.addHPSingle, "Add All Selected Items")
        Me.addHPSingle.UseVisualStyleBackColor = True
        '
        'addHPAll
        '
        Me.addHPAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.addHPAll.Location = New System.Drawing.Point(294, 79)
        Me.addHPAll.Name = "addHPAll"
        Me.addHPAll.Size = New System.Drawing.Size(139, 32)
        Me.addHPAll.TabIndex = 3
        Me.addHPAll.Text = ">>"
        Me.Info.SetToolTip(Me.addHPAll, "Add All Items")
        Me.addHPAll.UseVisualStyleBackColor = True
        '
        'deleteHPSingle
        '
        Me.deleteHPSingle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.deleteHPSingle.Location = New System.Drawing.Point(294, 117)
        Me.deleteHPSingle.Name = "deleteHPSingle"
        Me.deleteHPSingle.Size = New System.Drawing.Size(139, 32)
        Me.deleteHPSingle.TabIndex = 4
        Me.deleteHPSingle.Text = "<"
        Me.Info.SetToolTip(Me.deleteHPSingle, "Delete All Selected Items")
        Me.deleteHPSingle.UseVisualStyleBackColor = True
        '
        'deleteHPAll
        '
        Me.deleteHPAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.deleteHPAll.Location = New System.Drawing.Point(294, 155)
        Me.deleteHPAll.Name = "deleteHPAll"
        Me.deleteHPAll.Size = New System.Drawing.Size(139, 32)
        Me.deleteHPAll.TabIndex = 5
        Me.deleteHPAll.Text = "<<"
        Me.Info.SetToolTip(Me.deleteHPAll, "Delete All Items")
        Me.deleteHPAll.UseVisualStyleBackColor = True
        '
        'High_Priority
        '
        Me.High_Priority.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.High_Priority.AutoSize = True
        Me.High_Priority.Location = New System.Drawing.Point(439, 0)
        Me.High_Priority.Name = "High_Priority"
        Me.High_Priority.Size = New System.Drawing.Size(66, 38)
        Me.High_Priority.TabIndex = 10
        Me.High_Priority.Text = "High_Priority"
        Me.High_Priority.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'addLPSingle
        '
        Me.addLPSingle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.addLPSingle.Location = New System.Drawing.Point(294, 231)
        Me.addLPSingle.Name = "addLPSingle"
        Me.addLPSingle.Size = New System.Drawing.Size(139, 32)
        Me.addLPSingle.TabIndex = 6
        Me.addLPSingle.Text = ">"
        Me.Info.SetToolTip(Me.addLPSingle, "Add All Selected Items")
        Me.addLPSingle.UseVisualStyleBackColor = True
        '
        'addLPAll
        '
        Me.addLPAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.addLPAll.Location = New System.Drawing.Point(294, 269)
        Me.addLPAll.Name = "addLPAll"
        Me.addLPAll.Size = New System.Drawing.Size(139, 32)
        Me.addLPAll.TabIndex = 9
        Me.addLPAll.Text = ">>"
        Me.Info.SetToolTip(Me.addLPAll, "Add All Items")
        Me.addLPAll.UseVisualStyleBackColor = True
        '
        'deleteLPSingle
        '
        Me.deleteLPSingle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.deleteLPSingle.Location = New System.Drawing.Point(294, 307)
        Me.deleteLPSingle.Name = "deleteLPSingle"
        Me.deleteLPSingle.Size = New System.Drawing.Size(139, 32)
        Me.deleteLPSingle.TabIndex = 7
        Me.deleteLPSingle.Text = "<"
        Me.Info.SetToolTip(Me.deleteLPSingle, "Delete All Selected Items")
        Me.deleteLPSingle.UseVisualStyleBackColor = True
        '
        'deleteLPAll
        '
        Me.deleteLPAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.deleteLPAll.Location = New System.Drawing.Point(294, 345)
        Me.deleteLPAll.Name = "deleteLPAll"
        Me.deleteLPAll.Size = New System.Drawing.Size(139, 40)
        Me.deleteLPAll.TabIndex = 8
        Me.deleteLPAll.Text = "<<"
        Me.Info.SetToolTip(Me.deleteLPAll, "Delete All Items")
        Me.deleteLPAll.UseVisualStyleBackColor = True
        '
        'Low_Priority
        '
        Me.Low_Priority.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Low_Priority.AutoSize = True
        Me.Low_Priority.Location = New System.Drawing.Point(439, 190)
        Me.Low_Priority.Name = "Low_Priority"
        Me.Low_Priority.Size = New System.Drawing.Size(64, 38)
        Me.Low_Priority.TabIndex = 11
        Me.Low_Priority.Text = "Low_Priority"
        Me.Low_Priority.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvLPTests
        '
        Me.lvLPTests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvLPTests.Location = New System.Drawing.Point(436, 228)
        Me.lvLPTests.Margin = New System.Windows.Forms.Padding(0)
        Me.lvLPTests.Name = "lvLPTests"
        Me.TableLayoutPanel1.SetRowSpan(Me.lvLPTests, 4)
        Me.lvLPTests.Size = New System.Drawing.Size(292, 160)
        Me.lvLPTests.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvLPTests.TabIndex = 12
        Me.lvLPTests.UseCompatibleStateImageBehavior = False
        Me.lvLPTests.View = System.Windows.Forms.View.List
        '
        'Abbrechen
        '
        Me.Abbrechen.Location = New System.Drawing.Point(584, 407)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen.TabIndex = 13
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = True
        '
        'Schließen
        '
        Me.Schließen.Location = New System.Drawing.Point(665, 407)
        Me.Schließen.Name = "Schließen"
        Me.Schließen.Size = New System.Drawing.Size(75, 23)
        Me.Schließen.TabIndex = 14
        Me.Schließen.Text = "Schließen"
        Me.Schließen.UseVisualStyleBackColor = True
        '
        'Info
        '
        Me.Info.ToolTipTitle = "Info"
        '
        'Speichern
        '
        Me.Speichern.Location = New System.Drawing.Point(503, 407)
        Me.Speichern.Name = "Speichern"
        Me.Speichern.Size = New System.Drawing.Size(75, 23)
        Me.Speichern.TabIndex = 15
        Me.Speichern.Text = "Speichern"
        Me.Speichern.UseVisualStyleBackColor = True
        '
        'Error_Label
        '
        Me.Error_Label.AutoSize = True
        Me.Error_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Error_Label.ForeColor = System.Drawing.Color.Red
        Me.Error_Label.Location = New System.Drawing.Point(12, 406)
        Me.Error_Label.Name = "Error_Label"
        Me.Error_Label.Size = New System.Drawing.Size(0, 24)
        Me.Error_Label.TabIndex = 16
        '
        'Queue_Bearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 442)
        Me.Controls.Add(Me.Error_Label)
        Me.Controls.Add(Me.Speichern)
        Me.Controls.Add(Me.Schließen)
        Me.Controls.Add(Me.Abbrechen)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Queue_Bearbeiten"
        Me.Text = "Edit Queue"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lvAllTests As ListView
    Friend WithEvents lvHPTests As ListView
    Friend WithEvents addHPSingle As Button
    Friend WithEvents addHPAll As Button
    Friend WithEvents deleteHPSingle As Button
    Friend WithEvents deleteHPAll As Button
    Friend WithEvents addLPAll As Button
    Friend WithEvents addLPSingle As Button
    Friend WithEvents deleteLPSingle As Button
    Friend WithEvents deleteLPAll As Button
    Friend WithEvents High_Priority As Label
    Friend WithEvents Low_Priority As Label
    Friend WithEvents lvLPTests As ListView
    Friend WithEvents Abbrechen As Button
    Friend WithEvents Schließen As Button
    Friend WithEvents Info As ToolTip
    Friend WithEvents Speichern As Button
    Friend WithEvents Error_Label As Label
    Friend WithEvents colName As ColumnHeader
End Class
