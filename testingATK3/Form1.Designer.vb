<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PLC = New AxAutomationToolKit.AxActiveMbus()
        Me.AxGaugeX1 = New AxAutomationToolKit.AxGaugeX()
        Me.AxLCDPanel1 = New AxAutomationToolKit.AxLCDPanel()
        Me.AxInstrument1 = New AxAutomationToolKit.AxInstrument()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.spb_ON = New AxAutomationToolKit.AxSPButton()
        Me.AxLedX1 = New AxAutomationToolKit.AxLedX()
        Me.spb_OFF = New AxAutomationToolKit.AxSPButton()
        Me.PLC1 = New AxAutomationToolKit.AxActiveMbus()
        Me.AxTrendX1 = New AxAutomationToolKit.AxTrendX()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxGaugeX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLCDPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxInstrument1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.spb_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLedX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spb_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PLC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxTrendX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AxTrendX1)
        Me.GroupBox1.Controls.Add(Me.PLC)
        Me.GroupBox1.Controls.Add(Me.AxGaugeX1)
        Me.GroupBox1.Controls.Add(Me.AxLCDPanel1)
        Me.GroupBox1.Controls.Add(Me.AxInstrument1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(858, 494)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'PLC
        '
        Me.PLC.Enabled = True
        Me.PLC.Location = New System.Drawing.Point(226, 243)
        Me.PLC.Name = "PLC"
        Me.PLC.OcxState = CType(resources.GetObject("PLC.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PLC.Size = New System.Drawing.Size(37, 37)
        Me.PLC.TabIndex = 6
        '
        'AxGaugeX1
        '
        Me.AxGaugeX1.Enabled = True
        Me.AxGaugeX1.Location = New System.Drawing.Point(293, 386)
        Me.AxGaugeX1.Name = "AxGaugeX1"
        Me.AxGaugeX1.OcxState = CType(resources.GetObject("AxGaugeX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxGaugeX1.Size = New System.Drawing.Size(550, 79)
        Me.AxGaugeX1.TabIndex = 4
        '
        'AxLCDPanel1
        '
        Me.AxLCDPanel1.Enabled = True
        Me.AxLCDPanel1.Location = New System.Drawing.Point(43, 243)
        Me.AxLCDPanel1.Name = "AxLCDPanel1"
        Me.AxLCDPanel1.OcxState = CType(resources.GetObject("AxLCDPanel1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLCDPanel1.Size = New System.Drawing.Size(130, 43)
        Me.AxLCDPanel1.TabIndex = 3
        '
        'AxInstrument1
        '
        Me.AxInstrument1.Enabled = True
        Me.AxInstrument1.Location = New System.Drawing.Point(33, 321)
        Me.AxInstrument1.Name = "AxInstrument1"
        Me.AxInstrument1.OcxState = CType(resources.GetObject("AxInstrument1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxInstrument1.Size = New System.Drawing.Size(157, 153)
        Me.AxInstrument1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.spb_ON)
        Me.GroupBox2.Controls.Add(Me.AxLedX1)
        Me.GroupBox2.Controls.Add(Me.spb_OFF)
        Me.GroupBox2.Controls.Add(Me.PLC1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 191)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(130, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "AUTO"
        '
        'spb_ON
        '
        Me.spb_ON.Enabled = True
        Me.spb_ON.Location = New System.Drawing.Point(27, 30)
        Me.spb_ON.Name = "spb_ON"
        Me.spb_ON.OcxState = CType(resources.GetObject("spb_ON.OcxState"), System.Windows.Forms.AxHost.State)
        Me.spb_ON.Size = New System.Drawing.Size(65, 72)
        Me.spb_ON.TabIndex = 2
        '
        'AxLedX1
        '
        Me.AxLedX1.Enabled = True
        Me.AxLedX1.Location = New System.Drawing.Point(144, 71)
        Me.AxLedX1.Name = "AxLedX1"
        Me.AxLedX1.OcxState = CType(resources.GetObject("AxLedX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLedX1.Size = New System.Drawing.Size(18, 19)
        Me.AxLedX1.TabIndex = 1
        '
        'spb_OFF
        '
        Me.spb_OFF.Enabled = True
        Me.spb_OFF.Location = New System.Drawing.Point(27, 101)
        Me.spb_OFF.Name = "spb_OFF"
        Me.spb_OFF.OcxState = CType(resources.GetObject("spb_OFF.OcxState"), System.Windows.Forms.AxHost.State)
        Me.spb_OFF.Size = New System.Drawing.Size(65, 72)
        Me.spb_OFF.TabIndex = 0
        '
        'PLC1
        '
        Me.PLC1.Enabled = True
        Me.PLC1.Location = New System.Drawing.Point(244, 154)
        Me.PLC1.Name = "PLC1"
        Me.PLC1.OcxState = CType(resources.GetObject("PLC1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PLC1.Size = New System.Drawing.Size(37, 37)
        Me.PLC1.TabIndex = 1
        '
        'AxTrendX1
        '
        Me.AxTrendX1.Enabled = True
        Me.AxTrendX1.Location = New System.Drawing.Point(293, 22)
        Me.AxTrendX1.Name = "AxTrendX1"
        Me.AxTrendX1.OcxState = CType(resources.GetObject("AxTrendX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxTrendX1.Size = New System.Drawing.Size(549, 345)
        Me.AxTrendX1.TabIndex = 7
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 526)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PLC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxGaugeX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLCDPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxInstrument1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.spb_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLedX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spb_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PLC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxTrendX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AxGaugeX1 As AxAutomationToolKit.AxGaugeX
    Friend WithEvents AxLCDPanel1 As AxAutomationToolKit.AxLCDPanel
    Friend WithEvents AxInstrument1 As AxAutomationToolKit.AxInstrument
    Friend WithEvents PLC1 As AxAutomationToolKit.AxActiveMbus
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AxLedX1 As AxAutomationToolKit.AxLedX
    Friend WithEvents spb_OFF As AxAutomationToolKit.AxSPButton
    Friend WithEvents spb_ON As AxAutomationToolKit.AxSPButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PLC As AxAutomationToolKit.AxActiveMbus
    Friend WithEvents AxTrendX1 As AxAutomationToolKit.AxTrendX

End Class
