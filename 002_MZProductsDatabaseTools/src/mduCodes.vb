' Copies one file to another in 1024-byte chunks, setting a progress bar to the percentage read
' after each chunk and pumping the message loop between chunks, then reports success or the full
' exception text through ShowMessage on Form1. Also declares a product enumeration.
Imports GARTALIN.Windows.Forms
Imports System.IO
Imports GARTALIN.Windows.Forms.Controls
''' <summary>
''' GARTALIN Tools Code class
''' </summary>
Public Module mduCodes
    Public Sub Copy(_From As String, _To As String, ByRef _prg As System.Windows.Forms.ProgressBar)
        Try
            Using InFile As New FileStream(_From, FileMode.Open)
                Using OutFile As New FileStream(_To, FileMode.Create)
                    Dim Length As Long = InFile.Length
                    Dim Bytes As Byte() = New Byte(1024) {}
                    Dim Result As Integer
                    ' An empty source skips the loop, so the destination is still created or
                    ' truncated and left empty.
                    While InFile.Position < Length
                        Result = InFile.Read(Bytes, 0, 1024)
                        OutFile.Write(Bytes, 0, Result)
                        ' For example, 512 of 2048 bytes read gives 25; Length cannot be zero here
                        ' because the loop guard would already have failed.
                        _prg.Value = CInt((InFile.Position / Length) * 100)
                        Application.DoEvents()
                    End While
                    OutFile.Flush()
                    OutFile.Close()
                    InFile.Close()
                End Using
            End Using
            ShowMessage(Form1, "Operation Successfully Finished")
        Catch ex As Exception
            ShowMessage(Form1, ex.ToString)
        End Try
    End Sub

    Public Enum Products
        MZ_Cheque_Print_Basic
        MZ_Cheque_Print_Pro
        MZ_Cheque_Print_Ultimate
        MZ_Cheque_Print_Ultimate_Net
        MZ_Magic_Brain
    End Enum
End Module
