Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test's window work on one thread, which owns all the forms, and answers the modal
''' windows (message boxes, file dialogs) that the code under test opens.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each act In Work.GetConsumingEnumerable()
                                    act()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs act on the UI thread and rethrows what it threw.</summary>
    Sub OnUi(act As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             act()
                         Catch ex As Exception
                             err = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(120000) Then Throw New TimeoutException("the UI thread did not finish")
        End Using
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>
    ''' Runs act (on the UI thread) while a timer closes each message box that opens, noting its
    ''' text, and answers each file dialog with fileName (Cancel when it is Nothing).
    ''' </summary>
    Function Answering(act As Action, Optional fileName As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        seen.Add(CStr(text.GetValue(f)))
                        f.Close()
                    ElseIf f.Modal Then
                        AnswerDialog(f, fileName)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Starts a program as its Main does, through its My.Application, and returns the main form
    ''' that the start opened, once a timer has closed it again.
    ''' </summary>
    Function StartedMainForm(app As Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase) As Form
        Dim opened As Form = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   opened = Application.OpenForms(0)
                                   opened.Close()
                               End Sub
        timer.Start()
        app.Run(New String() {})
        timer.Dispose()
        Return opened
    End Function

    ''' <summary>Asserts that use ends in the licence refusal: a LicenseException inside a TypeInitializationException.</summary>
    Sub AssertLicenceRefused(use As Action)
        Dim ex = Assert.Throws(Of TypeInitializationException)(use)
        Assert.IsType(Of System.ComponentModel.LicenseException)(ex.InnerException)
    End Sub

    Private Sub AnswerDialog(dialog As Form, fileName As String)
        Dim all = AllControls(dialog)
        If fileName Is Nothing Then
            all.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
            Return
        End If
        all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
        all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save" OrElse b.Text = "OK").PerformClick()
    End Sub

    Private Function AllControls(parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function
End Module
