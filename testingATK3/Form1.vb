''' <summary>
''' Two buttons start and stop a trend recording and a timer; each timer tick pushes a counter
''' bouncing between 0 and 100 to several displays and shows a value from PLC1.ReadData.
''' </summary>
Public Class Form1
    Dim i As Integer
    ''' <summary>
    ''' Step added to i, +1 or -1; it is 0 until the first tick sees i = 0 and sets it.
    ''' </summary>
    Dim dif As Integer
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PLC1.OpenPort()
    End Sub

    Private Sub spb_ON_ClickEvent(sender As System.Object, e As System.EventArgs) Handles spb_ON.ClickEvent
        AxLedX1.LedOn()
        AxTrendX1.PrintStart()
        PLC.Timer1_Enabled = True
    End Sub

    Private Sub spb_OFF_ClickEvent(sender As System.Object, e As System.EventArgs) Handles spb_OFF.ClickEvent
        AxLedX1.LedOff()
        AxTrendX1.PrintStop()
        PLC.Timer1_Enabled = False
    End Sub

    Private Sub PLC_Timer1(sender As System.Object, e As System.EventArgs) Handles PLC.Timer1

        AxTrendX1.PrintSamples(CStr(i), "", "", "", "", "")
        AxInstrument1.Value = CStr(i)

        AxLCDPanel1.Value = PLC1.ReadData(1, 100)

        AxGaugeX1.Value = CStr(i)

        ' Flips direction at both ends, so i runs 0, 1 … 100, 99 … 0; at i = 100, dif becomes -1
        ' and i goes to 99.
        If i = 0 Then dif = 1
        If i = 100 Then dif = -1
        i = i + dif

    End Sub
End Class
