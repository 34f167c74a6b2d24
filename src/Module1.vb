' Writes a string to the shared serial port and polls for the reply until it completes or the
' timeout in milliseconds passes.
Imports System.Threading

Module Module1

    Public WithEvents Rs232 As IO.Ports.SerialPort
    Public Function SendStr(ByVal Buffer As String, ByVal TimeOut As Integer, ByVal Count As Integer, ByVal Delay As Integer) As String
        Dim Cmd As String
        Dim StartTime As Integer
        Cmd = ""
        StartTime = System.Environment.TickCount
        Try

            ' Stale bytes are dropped so the reply is not mixed with earlier input.
            Rs232.DiscardInBuffer()
            Rs232.Write(Buffer)

            Do
                If Rs232.BytesToRead > Count Then '更改數值盡量取得總回傳字串
                    System.Threading.Thread.Sleep(Delay) '更改數值盡量取得總回傳字串
                    Cmd &= Rs232.ReadExisting
                    ' Reading stops once no further bytes arrived during the Delay pause.
                    If Rs232.BytesToRead = 0 Then Exit Do
                End If

                System.Windows.Forms.Application.DoEvents()
            Loop While System.Environment.TickCount - StartTime <= TimeOut
        Catch ex As Exception
            ' On failure the text gathered so far is still returned.
            MessageBox.Show(ex.Message, "通訊錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Cmd
    End Function

End Module
