Imports System.IO
Imports MZ_Products_Database_Tools

''' <summary>
''' 002: Form1 as the program creates it (the default instance, MainForm of the start), driven
''' through its own controls.
''' </summary>
Public Class ProductsDatabaseToolsTests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(Sub() Global.MZ_Products_Database_Tools.My.MyProject.Forms.Form1 = Nothing)
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function ShownForm(product As String, mode As String) As Form1
        Dim f = Global.MZ_Products_Database_Tools.My.MyProject.Forms.Form1
        f.Show()
        f.ComboBox2.Text = mode
        f.ComboBox1.Text = product
        Application.DoEvents()
        Return f
    End Function

    Private Function MakeProductTree(exeName As String, withData As Boolean) As String
        Dim program = Directory.CreateDirectory(Path.Combine(Folder, "Program Files", "MZ")).FullName
        File.WriteAllText(Path.Combine(program, exeName), "exe")
        If withData Then
            Dim data = Directory.CreateDirectory(Path.Combine(Folder, "Program Files", "MZ", "DB")).FullName
            File.WriteAllBytes(Path.Combine(data, "Data.db"), Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray())
        End If
        Return Path.Combine(Folder, "Program Files")
    End Function

    <Fact>
    Public Sub StartListsProductsAndServers()
        OnUi(Sub()
                 Dim checkedForm = CType(StartedMainForm(New Global.MZ_Products_Database_Tools.My.MyApplication()), Form1)
                 Assert.Equal({"MZ Cheque Print Basic", "MZ Cheque Print Pro", "MZ Cheque Print Ultimate", "MZ Cheque Print Ultimate Network", "MZ Magic Brain"}, checkedForm.ComboBox1.Items.Cast(Of String))
                 Assert.Equal("Backup", checkedForm.ComboBox2.Text)
                 Assert.Equal(2, checkedForm.cbServerNames.Items.Count)
                 Assert.Equal(2, checkedForm.cbServerNames1.Items.Count)
                 Assert.Equal(Environment.MachineName & "\MZSERVER", checkedForm.cbServerNames1.Items(1))
             End Sub)
    End Sub

    <Theory>
    <InlineData("MZ Cheque Print Pro", "Backup", 1)>
    <InlineData("MZ Cheque Print Pro", "Restore", 2)>
    <InlineData("MZ Cheque Print Ultimate Network", "Backup", 3)>
    <InlineData("MZ Cheque Print Ultimate Network", "Restore", 4)>
    Public Sub ProductAndModeChooseThePage(product As String, mode As String, page As Integer)
        OnUi(Sub()
                 Dim f = ShownForm(product, mode)
                 Assert.Equal(page, f.TabControl1.SelectedIndex)
                 Assert.False(f.LabelControl1.Visible)
                 Assert.All({f.txtProduct1.Text, f.txtProduct2.Text, f.txtProduct3.Text, f.txtProduct4.Text}, Sub(t) Assert.Equal(product, t))
             End Sub)
    End Sub

    <Fact>
    Public Sub LocalBackupCopiesTheDatabase()
        Dim tree = MakeProductTree("MZ Cheque Print Pro.exe", True)
        Dim target = Path.Combine(Folder, "copy.bak")
        OnUi(Sub()
                 Dim f = ShownForm("MZ Cheque Print Pro", "Backup")
                 f.txtFrom.Text = tree
                 f.txtTo.Text = target
                 Dim said = Answering(Sub() f.btnBackUpLocal.PerformClick())
                 Assert.Equal({"Operation Successfully Finished"}, said)
                 Assert.Equal(100, f.ProgressBar1.Value)
             End Sub)
        Assert.Equal(File.ReadAllBytes(Path.Combine(tree, "MZ", "DB", "Data.db")), File.ReadAllBytes(target))
    End Sub

    <Theory>
    <InlineData("MZ Cheque Print Basic", "MZ Cheque Print Pro.exe", True, "MZ Cheque Print Basic was not found at the selected path.")>
    <InlineData("MZ Cheque Print Pro", "MZ Cheque Print Pro.exe", False, "Database file was not found.")>
    <InlineData(Nothing, "MZ Cheque Print Pro.exe", True, "First you have to select the product from the list and then try again.")>
    Public Sub LocalBackupErrorsAreShown(product As String, exeName As String, withData As Boolean, message As String)
        Dim tree = MakeProductTree(exeName, withData)
        Dim target = Path.Combine(Folder, "copy.bak")
        OnUi(Sub()
                 ' With no product the backup page can't be reached: the product is dropped after it is shown.
                 Dim f = ShownForm(If(product, "MZ Cheque Print Pro"), "Backup")
                 If product Is Nothing Then f.ComboBox1.SelectedIndex = -1
                 f.txtFrom.Text = tree
                 f.txtTo.Text = target
                 Assert.Equal({message}, Answering(Sub() f.btnBackUpLocal.PerformClick()))
             End Sub)
        Assert.False(File.Exists(target))
    End Sub

    <Fact>
    Public Sub LocalRestoreCopiesTheBackupOverTheDatabase()
        Dim tree = MakeProductTree("MZ Cheque Print Pro.exe", True)
        Dim backup = Path.Combine(Folder, "old.bak")
        File.WriteAllText(backup, "the backed up database")
        OnUi(Sub()
                 Dim f = ShownForm("MZ Cheque Print Pro", "Restore")
                 f.txtpPath.Text = tree
                 f.txtbPath.Text = backup
                 Assert.Equal({"Operation Successfully Finished"}, Answering(Sub() f.CButton1.PerformClick()))

                 ' The fourth product looks for its own program, not for Ultimate's beside it.
                 File.WriteAllText(Path.Combine(tree, "MZ", "MZ Cheque Print Ultimate.exe"), "exe")
                 File.WriteAllText(backup, "another backup")
                 f.ComboBox1.SelectedIndex = 3
                 f.TabControl1.SelectedIndex = 2
                 Assert.Equal({"MZ Cheque Print Ultimate Network was not found at the selected path."}, Answering(Sub() f.CButton1.PerformClick()))
             End Sub)
        Assert.Equal("the backed up database", File.ReadAllText(Path.Combine(tree, "MZ", "DB", "Data.db")))
    End Sub

    <Fact>
    Public Sub BrowseButtonPutsTheChosenFileIntoTheBox()
        Dim target = Path.Combine(Folder, "chosen.bak")
        OnUi(Sub()
                 Dim f = ShownForm("MZ Cheque Print Pro", "Backup")
                 Answering(Sub() CType(f.txtTo.Controls(0), Button).PerformClick(), target)
                 Assert.Equal(target, f.txtTo.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RefreshLeavesOnlyTheLocalServer()
        OnUi(Sub()
                 Dim f = ShownForm("MZ Cheque Print Ultimate Network", "Backup")
                 f.CButton2.PerformClick()
                 Assert.Equal({Environment.MachineName & "\MZSERVER"}, f.cbServerNames.Items.Cast(Of String))
                 Assert.Equal("", f.cbServerNames.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub SqlServerErrorsReachTheUser()
        OnUi(Sub()
                 Dim f = ShownForm("MZ Cheque Print Ultimate Network", "Backup")
                 f.cbServerNames.Text = Environment.MachineName & "\MZSERVER"
                 f.txtDataBaseName.Text = "MZ"
                 f.txtbackTo.Text = Path.Combine(Folder, "net.bak")
                 Dim said = Answering(Sub() f.CButton4.PerformClick())
                 Assert.Single(said)
                 Assert.NotEqual("DataBase successfully backed up.", said(0))

                 f.ComboBox2.Text = "Restore"
                 f.cbServerNames1.SelectedIndex = 1
                 f.TextBoxControl3.Text = "MZ"
                 File.WriteAllText(Path.Combine(Folder, "net.bak"), "")
                 said = Answering(Sub() f.CButton5.PerformClick(), Path.Combine(Folder, "net.bak"))
                 Assert.Single(said)
                 Assert.NotEqual("DataBase restores successfully.", said(0))
             End Sub)
    End Sub
End Class
