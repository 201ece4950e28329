Imports AutomationToolKit.Stubs
Imports Xunit

Public Class WindowsApplication1Tests
    Implements IDisposable

    Private ReadOnly form As New WindowsApplication1.Form1()

    Public Sub New()
        ' Showing the form raises its Load handler before any test runs.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    <Fact>
    Public Sub FormOpensWithItsControls()
        Assert.Equal("Monitoreo de Temperatura", form.Text)
        Assert.True(form.Visible)
        For Each host As AxAutomationToolKit.AxHost In New AxAutomationToolKit.AxHost() {form.AxActiveMbus1, form.AxTrendX1, form.AxSPButton1, form.AxSPButton2,
                form.AxLedX1, form.AxLedX2, form.AxLedX3, form.AxInstrument1, form.AxInstrument2, form.AxInstrument3,
                form.AxLCDPanel1, form.AxLCDPanel2, form.AxLCDPanel3}
            Assert.NotNull(host.GetOcx())
            Assert.True(host.Visible)
        Next
    End Sub

    <Fact>
    Public Sub StartLightsBothLedsAndStartsTheTimer()
        Click(form.AxSPButton2)
        Assert.True(CType(form.AxLedX1.GetOcx(), LedXStandIn).Lit)
        Assert.True(CType(form.AxLedX2.GetOcx(), LedXStandIn).Lit)
        Assert.True(form.AxActiveMbus1.Timer1_Enabled)
    End Sub

    <Fact>
    Public Sub EachTickShowsTheClimbOnLcdsDialsAndTrend()
        Click(form.AxSPButton2)
        ' The first climb needs six samples; more may be recorded before Stop takes effect.
        Assert.True(PumpUntil(Function() Samples(form.AxTrendX1).Length >= 6))
        Click(form.AxSPButton1)

        ' dif starts at 0, so 0 shows twice before the climb in steps of 0.25.
        Dim climb = New Double() {0, 0, 0.25, 0.5, 0.75, 1}
        Dim recorded = Samples(form.AxTrendX1)
        ' Only the first six samples are compared, because the total depends on timing.
        Assert.Equal(climb.Select(Function(i) CStr(i)), recorded.Take(6))
        Dim last As String = recorded.Last()
        ' Each tick sets the LCDs and prints the trend sample from the same i, so after Stop they
        ' all hold the last recorded value.
        For Each lcd In {form.AxLCDPanel1, form.AxLCDPanel2, form.AxLCDPanel3}
            Assert.Equal(last, lcd.Value)
        Next
        For Each dial In {form.AxInstrument1, form.AxInstrument2, form.AxInstrument3}
            Assert.Equal(CDbl(last), CType(dial.GetOcx(), InstrumentStandIn).Shown)
        Next
    End Sub

    <Fact>
    Public Sub TheSweepTurnsBackAtOneHundred()
        Click(form.AxSPButton2)
        Dim shown As New List(Of Double)
        ' Tick 1 shows 0 while dif is still 0. Tick k (k ≥ 2) shows 0.25(k−2), so 100 shows at
        ' tick 402 and 0 again at tick 802; 820 ticks cover the whole rise and fall.
        For tick = 1 To 820
            ' The tick handler is fired directly through the stub's connection point, so the 820
            ' ticks need no waiting on the timer.
            CType(form.AxActiveMbus1.GetOcx(), ActiveMbusStandIn).ConnectionPoint.Raise(Of AutomationToolKit.__ActiveMbus)(Sub(s) s.Timer1())
            shown.Add(CDbl(form.AxLCDPanel1.Value))
        Next
        Assert.Equal(100.0, shown.Max())
        ' Looking only after the first 100 checks that the fall comes back down to 0.
        Assert.Equal(0.0, shown.Skip(shown.IndexOf(100.0)).Min())
    End Sub

    <Fact>
    Public Sub StopPutsOutBothLedsAndStopsRecording()
        Click(form.AxSPButton2)
        Assert.True(PumpUntil(Function() Samples(form.AxTrendX1).Length >= 2))
        Click(form.AxSPButton1)
        Dim recorded = Samples(form.AxTrendX1).Length
        ' Waits long enough for any further tick to record, so an unchanged count shows recording
        ' stopped.
        PumpFor(300)

        Assert.False(CType(form.AxLedX1.GetOcx(), LedXStandIn).Lit)
        Assert.False(CType(form.AxLedX2.GetOcx(), LedXStandIn).Lit)
        Assert.False(form.AxActiveMbus1.Timer1_Enabled)
        Assert.Equal(recorded, Samples(form.AxTrendX1).Length)
    End Sub

End Class
