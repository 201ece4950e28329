Imports AutomationToolKit.Stubs
Imports Xunit

Public Class TestingATK3Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own form and
    ''' its own i and dif starting at 0.
    ''' </summary>
    Private ReadOnly form As New testingATK3.Form1()

    Public Sub New()
        ' Showing the form raises Load, which opens PLC1's port; the port test relies on this.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    <Fact>
    Public Sub LoadOpensPlc1Port()
        Assert.NotEqual("", form.PLC1.ReadData(1, 100))
        Assert.Equal(0S, form.PLC1.Status)
    End Sub

    <Fact>
    Public Sub OnLightsTheLedAndStartsTheTimer()
        Click(form.spb_ON)
        Assert.True(CType(form.AxLedX1.GetOcx(), LedXStandIn).Lit)
        Assert.True(form.PLC.Timer1_Enabled)
    End Sub

    <Fact>
    Public Sub EachTickFeedsTheTrendDialGaugeAndLcd()
        ' Puts "4321" at the address the tick reads (1, 100), so the LCD shows that value and not
        ' i.
        form.PLC1.WriteData(1, 100, 100, "4321")
        ' At 5 ms a tick, the 103 samples arrive well inside PumpUntil's five-second limit.
        form.PLC.Timer1_Interval = 5
        Click(form.spb_ON)
        Assert.True(PumpUntil(Function() Samples(form.AxTrendX1).Length >= 103))
        Click(form.spb_OFF)

        Dim recorded = Samples(form.AxTrendX1)
        ' With 104 samples recorded, sweep is 0 through 100 and then 99, 98, 97.
        Dim sweep = Enumerable.Range(0, 101).Concat(Enumerable.Range(0, recorded.Length - 101).Select(Function(k) 99 - k))
        Assert.Equal(sweep.Select(Function(i) CStr(i)), recorded)
        Dim last As Double = CDbl(recorded.Last())
        Assert.Equal(last, CType(form.AxInstrument1.GetOcx(), InstrumentStandIn).Shown)
        Assert.Equal(last, CType(form.AxGaugeX1.GetOcx(), GaugeXStandIn).Shown)
        Assert.Equal("4321", form.AxLCDPanel1.Value)
    End Sub

    <Fact>
    Public Sub OffPutsOutTheLedAndStopsRecording()
        Click(form.spb_ON)
        Assert.True(PumpUntil(Function() Samples(form.AxTrendX1).Length >= 2))
        Click(form.spb_OFF)
        Dim recorded = Samples(form.AxTrendX1).Length
        ' Waits long enough for any further tick to record, so an unchanged count shows recording
        ' stopped.
        PumpFor(300)

        Assert.False(CType(form.AxLedX1.GetOcx(), LedXStandIn).Lit)
        Assert.False(form.PLC.Timer1_Enabled)
        Assert.Equal(recorded, Samples(form.AxTrendX1).Length)
    End Sub

End Class
