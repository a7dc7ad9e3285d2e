<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableDialog
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ResultGrid = New System.Windows.Forms.DataGridView
        Me.clmColumnIndex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmWidth = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtRows = New System.Windows.Forms.TextBox
        Me.txtColumns = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(83, 194)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(125, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Column"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "3x4 Table"
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToResizeColumns = False
        Me.ResultGrid.AllowUserToResizeRows = False
        Me.ResultGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmColumnIndex, Me.clmWidth})
        Me.ResultGrid.Location = New System.Drawing.Point(13, 38)
        Me.ResultGrid.Name = "dgv00"
        Me.ResultGrid.RowHeadersVisible = False
        Me.ResultGrid.Size = New System.Drawing.Size(226, 150)
        Me.ResultGrid.TabIndex = 8
        '
        'clmColumnIndex
        '
        Me.clmColumnIndex.HeaderText = "ColumnIndex"
        Me.clmColumnIndex.Name = "clmColumnIndex"
        '
        'clmWidth
        '
        Me.clmWidth.HeaderText = "ColumnWidth(mm)"
        Me.clmWidth.Name = "clmWidth"
        '
        'txtRows
        '
        Me.txtRows.Location = New System.Drawing.Point(69, 12)
        Me.txtRows.Name = "txtRows"
        Me.txtRows.Size = New System.Drawing.Size(50, 21)
        Me.txtRows.TabIndex = 6
        Me.txtRows.Text = "5"
        '
        'txtColumns
        '
        Me.txtColumns.Location = New System.Drawing.Point(168, 12)
        Me.txtColumns.Name = "txtColumns"
        Me.txtColumns.Size = New System.Drawing.Size(71, 21)
        Me.txtColumns.TabIndex = 7
        Me.txtColumns.Text = "5"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(164, 194)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TableDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 228)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.txtRows)
        Me.Controls.Add(Me.txtColumns)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Table"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Table"
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ResultGrid As System.Windows.Forms.DataGridView
    Friend WithEvents clmColumnIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents txtColumns As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
