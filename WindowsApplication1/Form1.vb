Public Class Form1

    Private i As Double
    Private dif As Double

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Puesta en Escena "
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

    Private Sub AxActiveMbus1_Timer1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxActiveMbus1.Timer1
        AxLCDPanel1.Value = CStr(i)
        AxLCDPanel2.Value = CStr(i)
        AxLCDPanel3.Value = CStr(i)
        AxInstrument1.Value = CStr(i)
        AxInstrument2.Value = CStr(i)
        AxInstrument3.Value = CStr(i)
        AxTrendX1.PrintSamples(CStr(i), Nothing, Nothing, Nothing, Nothing, Nothing)
        i = i + dif
        ' The direction flips once i reaches 100, so 100 is the top shown; 0.25 steps are exact
        ' in a Double, so the rise lands on 100 and the fall on 0 exactly.
        If i >= 100 Then dif = -0.25
        ' dif starts at 0, so the first tick shows 0 and only this check starts the rise.
        If i <= 0 Then dif = 0.25
    End Sub

    Private Sub AxSPButton2_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxSPButton2.ClickEvent
        AxLedX1.LedOn()
        AxActiveMbus1.Timer1_Enabled = True
        AxTrendX1.PrintStart()
        AxLedX2.LedOn()
    End Sub

    Private Sub AxSPButton1_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxSPButton1.ClickEvent
        AxLedX1.LedOff()
        AxActiveMbus1.Timer1_Enabled = False
        AxTrendX1.PrintStop()
        AxLedX2.LedOff()
    End Sub

End Class
