''' <summary>
''' Builds an RTF table fragment: the column count refills ResultGrid with one width-multiplier row
''' per column, and OK turns the row count and those widths into RTF markup stored in Table for the
''' caller, while Cancel leaves Table unchanged.
''' </summary>
Friend Class TableDialog
    Private m_Table As String = String.Empty
    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Property Table() As String
        Get
            Return m_Table
        End Get
        Set(ByVal value As String)
            m_Table = value
        End Set
    End Property
    Private Sub txtColumns_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColumns.TextChanged
        ResultGrid.Rows.Clear()
        ' Val yields 0 for non-numeric text, which leaves the grid empty; each new column starts
        ' with width multiplier 1.
        For i As Integer = 0 To Val((txtColumns.Text)) - 1
            ResultGrid.Rows.Add("Column" + (i + 1).ToString, 1)
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CreateTable()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub CreateTable()
        Dim sb As New System.Text.StringBuilder
        Dim cellRight As Integer
        For i As Integer = 0 To Val((txtRows.Text)) - 1
            sb.Append("\trowd\trrh400")
            cellRight = 0
            For ii As Integer = 0 To ResultGrid.RowCount - 1
                ' Edges accumulate because \cellx gives each cell's right boundary, so widths 1
                ' and 2 yield \cellx1000 then \cellx3000.
                cellRight += ResultGrid.Item(1, ii).Value * 1000
                sb.Append(String.Format("\cellx{0}", cellRight))
            Next
            sb.Append("\intbl")
            For ii As Integer = 0 To ResultGrid.RowCount - 1
                sb.Append("\cell")
            Next
            sb.Append("\row")
        Next
        ' \pard resets paragraph properties, including \intbl, so text after the table is not
        ' placed inside a cell.
        sb.Append("\pard")
        sb.Append("\par ")
        Me.m_Table = sb.ToString
    End Sub
End Class
