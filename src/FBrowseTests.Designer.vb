<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBrowseTests
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FBrowseTests))
        Me.DGV_Tests = New System.Windows.Forms.DataGridView()
        Me.btn_confirm = New System.Windows.Forms.Button()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCrDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFill = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV_Tests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV_Tests
        '
        Me.DGV_Tests.AllowUserToAddRows = False
        Me.DGV_Tests.AllowUserToDeleteRows = False
        Me.DGV_Tests.AllowUserToResizeRows = False
        Me.DGV_Tests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGV_Tests.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Tests.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Tests.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colCrDate, Me.colEmail, Me.colFill})
        Me.DGV_Tests.Location = New System.Drawing.Point(12, 12)
        Me.DGV_Tests.Name = "DGV_Tests"
        Me.DGV_Tests.ReadOnly = True
        Me.DGV_Tests.RowHeadersVisible = False
        Me.DGV_Tests.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Tests.Size = New System.Drawing.Size(724, 209)
        Me.DGV_Tests.TabIndex = 0
        '
        'btn_confirm
        '
        Me.btn_confirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_confirm.Location = New System.Drawing.Point(661, 229)
        Me.btn_confirm.Name = "btn_confirm"
        Me.btn_confirm.Size = New System.Drawing.Size(75, 23)
        Me.btn_confirm.TabIndex = 1
        Me.btn_confirm.Text = "Confirm"
        Me.btn_confirm.UseVisualStyleBackColor = True
        '
        'colName
        '
        Me.colName.DataPropertyName = "TestName"
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colCrDate
        '
        Me.colCrDate.DataPropertyName = "CrDate"
        Me.colCrDate.HeaderText = "Erstellt"
        Me.colCrDate.Name = "colCrDate"
        Me.colCrDate.ReadOnly = True
        '
        'colEmail
        '
        Me.colEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEmail.DataPropertyName = "Email"
        Me.colEmail.HeaderText = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.ReadOnly = True
        Me.colEmail.Width = 57
        '
        'colFill
        '
        Me.colFill.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFill.HeaderText = ""
        Me.colFill.Name = "colFill"
        Me.colFill.ReadOnly = True
        '
        'FBrowseTests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 264)
        Me.Controls.Add(Me.btn_confirm)
        Me.Controls.Add(Me.DGV_Tests)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FBrowseTests"
        Me.Text = "TORTERIO_TestBrowser"
        CType(Me.DGV_Tests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGV_Tests As DataGridView
    Friend WithEvents btn_confirm As Button
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colCrDate As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colFill As DataGridViewTextBoxColumn
End Class
