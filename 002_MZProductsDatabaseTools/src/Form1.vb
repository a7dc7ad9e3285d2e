' Backs up and restores product database files and SQL Server databases from one form. At load,
' product names come from Apps.txt into ComboBox1, and ComboBox2 picks backup or restore. Those
' two choices together pick the tab. On the local tabs, a chosen folder is searched recursively
' for the product's executable, and a Data.db file is copied to or from a .bak path through Copy,
' which reports on a progress bar. On the network tabs, a connection to master with Windows
' authentication runs BACKUP or RESTORE DATABASE against the instance typed or picked in the
' server combo boxes.
Imports MZ.Windows.Forms.Drawing2D
Imports MZ.Windows.Forms

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each entry is trimmed before the blank check, so blank and whitespace-only lines never
        ' become products and list order follows the file.
        Dim all() As String = FileIO.FileSystem.ReadAllText("Apps.txt").Split(vbCrLf)
        For i As Integer = 0 To all.Length - 1
            If all(i).Trim <> "" Then
                ComboBox1.Items.Add(all(i).Trim)
            End If
        Next
        ' Setting index 0 raises ComboBox2_SelectedIndexChanged while no product is selected yet,
        ' so the hint label is shown until a product is picked.
        ComboBox2.SelectedIndex = 0 ''Backup
        ' The first entry of each server list is a placeholder prefixed with the machine name; the
        ' second targets the MZSERVER instance on this machine.
        cbServerNames.Items.Add(My.Computer.Name & "\" & "-Enter Your Custom SQL Instance-")
        cbServerNames.Items.Add(My.Computer.Name & "\" & "MZSERVER")
        cbServerNames1.Items.Add(My.Computer.Name & "\" & "-Enter Your Custom SQL Instance-")
        cbServerNames1.Items.Add(My.Computer.Name & "\" & "MZSERVER")
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, so other forms and open handles are not closed in
    ''' order.
    ''' </summary>
    Private Sub btnCloseMe_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCloseMe.ClickButtonArea
        End
    End Sub

    Private Sub txtTo_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTo.btn2Click
        ' Only the chosen file name is stored here; the backup handler writes to it later.
        Dim SaveFile As New SaveFileDialog()
        With SaveFile
            .Filter = "MilaRia Backup File Format (*.bak)|*.bak"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtTo.Text = .FileName
            End If
        End With
    End Sub

    Private Sub txtFrom_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFrom.btn2Click
        Dim OpenFolder As New FolderBrowserDialog()
        With OpenFolder
            ' A non-blank current path is used as the dialog's starting folder, so reopening the
            ' browser returns to the last choice.
            If txtFrom.Text.Trim <> "" Then
                .SelectedPath = txtFrom.Text
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtFrom.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub btnBackUpLocal_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBackUpLocal.ClickButtonArea
        ' Both the source folder and the target file must be filled in; if either is empty the
        ' click does nothing and shows no message.
        If txtFrom.Text.Trim IsNot String.Empty And txtTo.Text.Trim IsNot String.Empty Then ''The Backup From Folder Path and backup to file path
            Select Case ComboBox1.SelectedIndex
                Case 0 ''if-backup MZChequePrintBasic
                    ' The whole folder tree is listed once and the same list serves both searches,
                    ' so the executable and Data.db can sit in different subfolders under the
                    ' chosen path.
                    Dim x = FileIO.FileSystem.GetFiles(txtFrom.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Basic.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                ' The first path in the list that ends with Data.db is used, not
                                ' one next to the executable; for example, with [a\Data.db,
                                ' b\App.exe] the file a\Data.db is copied.
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(x(ii), txtTo.Text, ProgressBar1)
                                    ' Exit Select leaves both loops and the Select, so neither the
                                    ' missing-database nor the missing-product message is shown
                                    ' after a copy.
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            ' The loop stops after the first executable match, so when that tree
                            ' has no Data.db the user gets only this message.
                            Exit Select
                        End If
                    Next
                    ' This line is reached only when no path in the tree contains the executable
                    ' name.
                    ShowMessage(Me, "MZ Cheque Print Basic was not found at the selected path.")
                Case 1
                    Dim x = FileIO.FileSystem.GetFiles(txtFrom.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Pro.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(x(ii), txtTo.Text, ProgressBar1)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Pro was not found at the selected path.")
                Case 2
                    Dim x = FileIO.FileSystem.GetFiles(txtFrom.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Ultimate.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(x(ii), txtTo.Text, ProgressBar1)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Ultimate was not found at the selected path.")
                Case 3
                Case 4
                Case 5

                ' SelectedIndex is -1 when no product is selected, which lands here. Indexes above
                ' the handled cases do too.
                Case Else
                    ShowMessage(Me, "First you have to select the product from the list and then try again.", "No Product Selected")
            End Select
        End If
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The tab follows the pair of choices: local backup is 1, local restore 2, network backup
        ' 3, network restore 4. For example, a product whose name contains "Network" plus restore
        ' gives tab 4.
        If ComboBox1.SelectedIndex > -1 Then
            LabelControl1.Hide()
            ' Any other ComboBox2 index leaves the current tab unchanged, but the hint label is
            ' still hidden.
            If ComboBox2.SelectedIndex = 0 Then ''backuo
                If ComboBox1.Text.Contains("Network") Then
                    TabControl1.SelectedIndex = 3
                Else
                    TabControl1.SelectedIndex = 1
                End If
            ElseIf ComboBox2.SelectedIndex = 1 Then ''restore
                If ComboBox1.Text.Contains("Network") Then
                    TabControl1.SelectedIndex = 4
                Else
                    TabControl1.SelectedIndex = 2
                End If
            End If
        Else
            LabelControl1.Show()
        End If
    End Sub

    Private Sub CButton1_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CButton1.ClickButtonArea
        ' The direction is the reverse of backup: the .bak file in txtbPath is the source, and the
        ' found Data.db is overwritten through Copy.
        If txtpPath.Text.Trim IsNot String.Empty And txtbPath.Text.Trim IsNot String.Empty Then ''The product folder path and the backup file path
            Select Case ComboBox1.SelectedIndex
                Case 0 ''if-restore MZChequePrintBasic
                    Dim x = FileIO.FileSystem.GetFiles(txtpPath.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Basic.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(txtbPath.Text, x(ii), ProgressBar2)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Basic was not found at the selected path.")
                Case 1
                    Dim x = FileIO.FileSystem.GetFiles(txtpPath.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Pro.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(txtbPath.Text, x(ii), ProgressBar2)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Pro was not found at the selected path.")
                Case 2
                    Dim x = FileIO.FileSystem.GetFiles(txtpPath.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Ultimate.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(txtbPath.Text, x(ii), ProgressBar2)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Ultimate was not found at the selected path.")
                ' Restore has a fourth product case: the network edition's executable is searched
                ' for in the same way as the others.
                Case 3
                    Dim x = FileIO.FileSystem.GetFiles(txtpPath.Text, FileIO.SearchOption.SearchAllSubDirectories)
                    For i As Integer = 0 To x.Count - 1
                        If x(i).Contains("MZ Cheque Print Ultimate Network.exe") Then
                            For ii As Integer = 0 To x.Count - 1
                                If x(ii).EndsWith("Data.db") Then
                                    Copy(txtbPath.Text, x(ii), ProgressBar2)
                                    Exit Select
                                End If
                            Next
                            ShowMessage(Me, "Database file was not found.")
                            Exit Select
                        End If
                    Next
                    ShowMessage(Me, "MZ Cheque Print Ultimate Network was not found at the selected path.")
                Case 4


                Case Else
                    ShowMessage(Me, "First you have to select the product from the list and then try again.", "No Product Selected")
            End Select
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The tab-selection handler is reused so that a product change updates the tab without the
        ' user touching ComboBox2.
        Call ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
        ' All four tab pages show the selected product's name in their own text boxes.
        txtProduct1.Text = ComboBox1.Text
        txtProduct2.Text = ComboBox1.Text
        txtProduct3.Text = ComboBox1.Text
        txtProduct4.Text = ComboBox1.Text
    End Sub


    Private Sub txtbPath_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbPath.btn2Click
        ' Only the path is stored here; the restore handler reads it from txtbPath.
        Dim OpenFile As New OpenFileDialog()
        With OpenFile
            .Filter = "MilaRia Backup File Format (*.bak)|*.bak"
            ' A single file is required because the restore handler reads one path.
            .Multiselect = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtbPath.Text = .FileName
            End If
        End With
    End Sub

    Private Sub txtpPath_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpPath.btn2Click
        Dim OpenFolder As New FolderBrowserDialog()
        With OpenFolder
            If txtpPath.Text.Trim <> "" Then
                .SelectedPath = txtpPath.Text
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtpPath.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub txtbackTo_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbackTo.btn2Click
        ' Only this path is stored; the network backup handler reads it later as the backup target
        ' on disk.
        Dim SaveFile As New SaveFileDialog()
        With SaveFile
            .Filter = "MilaRia Backup File Format (*.bak)|*.bak"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtbackTo.Text = .FileName
            End If
        End With
    End Sub

    Private Sub CButton2_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CButton2.ClickButtonArea
        ' The list is emptied and then only the local MZSERVER entry is added back, so the
        ' custom-instance placeholder from load is removed.
        cbServerNames.Items.Clear()
        cbServerNames.Text = String.Empty
        Try
            If Not cbServerNames.Items.Contains(My.Computer.Name & "\" & "MZSERVER") Then
                cbServerNames.Items.Add(My.Computer.Name & "\" & "MZSERVER")
            End If

        Catch ex As Data.SqlClient.SqlException
        Catch ex As Exception

        Finally

        End Try
    End Sub


    Private Sub CButton4_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CButton4.ClickButtonArea
        ' The instance, database name and target path must all be non-empty; otherwise the click
        ' does nothing.
        If txtbackTo.Text.Trim <> "" And cbServerNames.Text <> "" And txtDataBaseName.Text <> "" Then

            Try
                ' Connecting to master leaves the database being backed up free of this
                ' connection. SSPI uses the current Windows account, so that account needs backup
                ' rights on the instance.
                Dim cnString = "Data Source=" & cbServerNames.Text & ";Database=Master;integrated security=SSPI;"
                Using cn As New Data.SqlClient.SqlConnection(cnString)
                    cn.Open()
                    ' The database name and path go in as parameters, so quotes or brackets in the
                    ' text boxes do not change the statement.
                    Dim cmd As New Data.SqlClient.SqlCommand("backup database @dbName to disk=@diskPath", cn)
                    cmd.Parameters.AddWithValue("@dbName", txtDataBaseName.Text)
                    ' The path is handed to the server, so it must be writable by the SQL Server
                    ' service account on the server's machine, not by the account running this
                    ' form.
                    cmd.Parameters.AddWithValue("@diskPath", txtbackTo.Text)
                    cmd.ExecuteNonQuery()
                End Using
                ShowMessage(Me, "DataBase successfully backed up.", "Backup Finished")
            Catch ex As Exception
                ' Any failure, whether connecting, opening or the backup itself, is reported here
                ' and the success message is skipped.
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextBoxControl2_btn2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxControl2.btn2Click
        Dim OpenFile As New OpenFileDialog()
        With OpenFile
            .Filter = "MilaRia Backup File Format (*.bak)|*.bak"
            .Multiselect = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                TextBoxControl2.Text = .FileName
            End If
        End With
    End Sub

    Private Sub CButton5_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CButton5.ClickButtonArea
        Try
            ' The backup file is picked fresh in this dialog on each click, and its filter differs
            ' from the other .bak dialogs.
            Dim OpenFile As New OpenFileDialog
            OpenFile.Filter = "Backup File (*.bak)|*.bak"
            If OpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' As with backup, the session runs from master so that this connection does not
                ' hold the target database.
                Dim cnString As String = "Data Source=" & cbServerNames1.Text & ";Database=Master;integrated security=SSPI;"
                Using cn As New Data.SqlClient.SqlConnection(cnString)
                    cn.Open()
                    ' ALTER DATABASE cannot take its name as a parameter, so the name is quoted as
                    ' an identifier by doubling closing brackets. For example, a]b becomes [a]]b].
                    Dim quotedName As String = "[" & TextBoxControl3.Text.Replace("]", "]]") & "]"
                    ' The database goes offline before the restore and back online after it, also
                    ' when the restore throws; the catch then shows the message.
                    ' WITH NO_WAIT makes the statement fail at once rather than wait when it cannot
                    ' take the database offline immediately.
                    Dim cm As New Data.SqlClient.SqlCommand("ALTER DATABASE " & quotedName & " SET Offline WITH NO_WAIT", cn)
                    ' If this fails, for instance because the database does not exist, the outer
                    ' catch shows the error and no restore is attempted.
                    cm.ExecuteNonQuery()
                    Try
                        Dim cmd As New Data.SqlClient.SqlCommand("restore database @dbName from disk=@diskPath", cn)
                        ' The restore command itself takes the raw name as a parameter, so it uses
                        ' TextBoxControl3 directly, unlike the quoted ALTER statements.
                        cmd.Parameters.AddWithValue("@dbName", TextBoxControl3.Text)
                        cmd.Parameters.AddWithValue("@diskPath", OpenFile.FileName)
                        cmd.ExecuteNonQuery()
                    Finally
                        Dim cmm As New Data.SqlClient.SqlCommand("ALTER DATABASE " & quotedName & " SET Online", cn)
                        cmm.ExecuteNonQuery()
                    End Try
                End Using
                ' This is reached only when the offline step, the restore and the return to online
                ' all succeed; a failure in any of them goes to the catch.
                ShowMessage(Me, "DataBase restores successfully.", "Restore Finished")
            End If
        Catch ex As Exception
            ' Errors here go through ShowMessage, while the backup handler uses MsgBox.
            ShowMessage(Me, ex.Message)
        End Try
    End Sub

End Class
