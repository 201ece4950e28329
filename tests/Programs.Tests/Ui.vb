Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms
Imports AutomationToolKit

''' <summary>
''' What a user does to a program's form, and what the tests read off its controls.
''' </summary>
Module Ui

    ''' <summary>
    ''' Runs the form's message loop until the condition holds or five seconds pass.
    ''' </summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim clock = Stopwatch.StartNew()
        While Not condition() AndAlso clock.ElapsedMilliseconds < 5000
            Application.DoEvents()
        End While
        Return condition()
    End Function

    Sub PumpFor(ByVal milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Clicks the push button inside a button wrapper, as the mouse would.
    ''' </summary>
    Sub Click(ByVal button As AxAutomationToolKit.AxSPButton)
        CType(button.GetOcx(), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The first series of what the trend chart has recorded.
    ''' </summary>
    Function Samples(ByVal trend As AxAutomationToolKit.AxTrendX) As String()
        Dim file As String = Path.GetTempFileName()
        CType(trend.GetOcx(), _TrendX).ExportToTextFile(file)
        Dim lines = System.IO.File.ReadAllLines(file)
        System.IO.File.Delete(file)
        Return lines.Select(Function(line) line.Split(ControlChars.Tab)(0)).ToArray()
    End Function

End Module
