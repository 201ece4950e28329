Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AxActiveMbus1 As AxAutomationToolKit.AxActiveMbus
    Friend WithEvents Comandos As System.Windows.Forms.GroupBox
    Friend WithEvents AxInstrument1 As AxAutomationToolKit.AxInstrument
    Friend WithEvents AxInstrument2 As AxAutomationToolKit.AxInstrument
    Friend WithEvents AxInstrument3 As AxAutomationToolKit.AxInstrument
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents AxLCDPanel3 As AxAutomationToolKit.AxLCDPanel
    Friend WithEvents AxLCDPanel2 As AxAutomationToolKit.AxLCDPanel
    Friend WithEvents AxLCDPanel1 As AxAutomationToolKit.AxLCDPanel
    Friend WithEvents AxTrendX1 As AxAutomationToolKit.AxTrendX
    Friend WithEvents AxSPButton1 As AxAutomationToolKit.AxSPButton
    Friend WithEvents AxSPButton2 As AxAutomationToolKit.AxSPButton
    Friend WithEvents AxLedX1 As AxAutomationToolKit.AxLedX
    Friend WithEvents AxLedX2 As AxAutomationToolKit.AxLedX
    Friend WithEvents AxLedX3 As AxAutomationToolKit.AxLedX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AxTrendX1 = New AxAutomationToolKit.AxTrendX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AxLCDPanel3 = New AxAutomationToolKit.AxLCDPanel()
        Me.AxLCDPanel2 = New AxAutomationToolKit.AxLCDPanel()
        Me.AxLCDPanel1 = New AxAutomationToolKit.AxLCDPanel()
        Me.AxInstrument3 = New AxAutomationToolKit.AxInstrument()
        Me.AxInstrument2 = New AxAutomationToolKit.AxInstrument()
        Me.AxInstrument1 = New AxAutomationToolKit.AxInstrument()
        Me.Comandos = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AxLedX3 = New AxAutomationToolKit.AxLedX()
        Me.AxLedX2 = New AxAutomationToolKit.AxLedX()
        Me.AxLedX1 = New AxAutomationToolKit.AxLedX()
        Me.AxSPButton2 = New AxAutomationToolKit.AxSPButton()
        Me.AxSPButton1 = New AxAutomationToolKit.AxSPButton()
        Me.AxActiveMbus1 = New AxAutomationToolKit.AxActiveMbus()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AxTrendX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.AxLCDPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLCDPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLCDPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxInstrument3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxInstrument2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxInstrument1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Comandos.SuspendLayout()
        CType(Me.AxLedX3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLedX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLedX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxSPButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxSPButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxActiveMbus1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AxTrendX1)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.AxInstrument3)
        Me.GroupBox1.Controls.Add(Me.AxInstrument2)
        Me.GroupBox1.Controls.Add(Me.AxInstrument1)
        Me.GroupBox1.Controls.Add(Me.Comandos)
        Me.GroupBox1.Controls.Add(Me.AxActiveMbus1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(696, 472)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Panel Principal"
        '
        'AxTrendX1
        '
        Me.AxTrendX1.ContainingControl = Me
        Me.AxTrendX1.Enabled = True
        Me.AxTrendX1.Location = New System.Drawing.Point(216, 24)
        Me.AxTrendX1.Name = "AxTrendX1"
        Me.AxTrendX1.OcxState = CType(resources.GetObject("AxTrendX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxTrendX1.Size = New System.Drawing.Size(464, 288)
        Me.AxTrendX1.TabIndex = 10
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.AxLCDPanel3)
        Me.GroupBox3.Controls.Add(Me.AxLCDPanel2)
        Me.GroupBox3.Controls.Add(Me.AxLCDPanel1)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 256)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 208)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Temperatura"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "T3"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "T2"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "T1"
        '
        'AxLCDPanel3
        '
        Me.AxLCDPanel3.ContainingControl = Me
        Me.AxLCDPanel3.Enabled = True
        Me.AxLCDPanel3.Location = New System.Drawing.Point(32, 144)
        Me.AxLCDPanel3.Name = "AxLCDPanel3"
        Me.AxLCDPanel3.OcxState = CType(resources.GetObject("AxLCDPanel3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLCDPanel3.Size = New System.Drawing.Size(136, 32)
        Me.AxLCDPanel3.TabIndex = 11
        '
        'AxLCDPanel2
        '
        Me.AxLCDPanel2.ContainingControl = Me
        Me.AxLCDPanel2.Enabled = True
        Me.AxLCDPanel2.Location = New System.Drawing.Point(32, 96)
        Me.AxLCDPanel2.Name = "AxLCDPanel2"
        Me.AxLCDPanel2.OcxState = CType(resources.GetObject("AxLCDPanel2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLCDPanel2.Size = New System.Drawing.Size(136, 32)
        Me.AxLCDPanel2.TabIndex = 10
        '
        'AxLCDPanel1
        '
        Me.AxLCDPanel1.ContainingControl = Me
        Me.AxLCDPanel1.Enabled = True
        Me.AxLCDPanel1.Location = New System.Drawing.Point(32, 48)
        Me.AxLCDPanel1.Name = "AxLCDPanel1"
        Me.AxLCDPanel1.OcxState = CType(resources.GetObject("AxLCDPanel1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLCDPanel1.Size = New System.Drawing.Size(136, 32)
        Me.AxLCDPanel1.TabIndex = 9
        '
        'AxInstrument3
        '
        Me.AxInstrument3.ContainingControl = Me
        Me.AxInstrument3.Enabled = True
        Me.AxInstrument3.Location = New System.Drawing.Point(512, 328)
        Me.AxInstrument3.Name = "AxInstrument3"
        Me.AxInstrument3.OcxState = CType(resources.GetObject("AxInstrument3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxInstrument3.Size = New System.Drawing.Size(131, 128)
        Me.AxInstrument3.TabIndex = 5
        '
        'AxInstrument2
        '
        Me.AxInstrument2.ContainingControl = Me
        Me.AxInstrument2.Enabled = True
        Me.AxInstrument2.Location = New System.Drawing.Point(384, 328)
        Me.AxInstrument2.Name = "AxInstrument2"
        Me.AxInstrument2.OcxState = CType(resources.GetObject("AxInstrument2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxInstrument2.Size = New System.Drawing.Size(131, 128)
        Me.AxInstrument2.TabIndex = 4
        '
        'AxInstrument1
        '
        Me.AxInstrument1.ContainingControl = Me
        Me.AxInstrument1.Enabled = True
        Me.AxInstrument1.Location = New System.Drawing.Point(256, 328)
        Me.AxInstrument1.Name = "AxInstrument1"
        Me.AxInstrument1.OcxState = CType(resources.GetObject("AxInstrument1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxInstrument1.Size = New System.Drawing.Size(131, 128)
        Me.AxInstrument1.TabIndex = 3
        '
        'Comandos
        '
        Me.Comandos.Controls.Add(Me.Label3)
        Me.Comandos.Controls.Add(Me.Label2)
        Me.Comandos.Controls.Add(Me.Label1)
        Me.Comandos.Controls.Add(Me.AxLedX3)
        Me.Comandos.Controls.Add(Me.AxLedX2)
        Me.Comandos.Controls.Add(Me.AxLedX1)
        Me.Comandos.Controls.Add(Me.AxSPButton2)
        Me.Comandos.Controls.Add(Me.AxSPButton1)
        Me.Comandos.Location = New System.Drawing.Point(16, 24)
        Me.Comandos.Name = "Comandos"
        Me.Comandos.Size = New System.Drawing.Size(184, 224)
        Me.Comandos.TabIndex = 2
        Me.Comandos.TabStop = False
        Me.Comandos.Text = "Comandos"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(64, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Error"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Automático"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Encendido"
        '
        'AxLedX3
        '
        Me.AxLedX3.ContainingControl = Me
        Me.AxLedX3.Enabled = True
        Me.AxLedX3.Location = New System.Drawing.Point(32, 176)
        Me.AxLedX3.Name = "AxLedX3"
        Me.AxLedX3.OcxState = CType(resources.GetObject("AxLedX3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLedX3.Size = New System.Drawing.Size(16, 16)
        Me.AxLedX3.TabIndex = 4
        '
        'AxLedX2
        '
        Me.AxLedX2.ContainingControl = Me
        Me.AxLedX2.Enabled = True
        Me.AxLedX2.Location = New System.Drawing.Point(32, 152)
        Me.AxLedX2.Name = "AxLedX2"
        Me.AxLedX2.OcxState = CType(resources.GetObject("AxLedX2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLedX2.Size = New System.Drawing.Size(16, 16)
        Me.AxLedX2.TabIndex = 3
        '
        'AxLedX1
        '
        Me.AxLedX1.ContainingControl = Me
        Me.AxLedX1.Enabled = True
        Me.AxLedX1.Location = New System.Drawing.Point(32, 128)
        Me.AxLedX1.Name = "AxLedX1"
        Me.AxLedX1.OcxState = CType(resources.GetObject("AxLedX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLedX1.Size = New System.Drawing.Size(16, 16)
        Me.AxLedX1.TabIndex = 2
        '
        'AxSPButton2
        '
        Me.AxSPButton2.ContainingControl = Me
        Me.AxSPButton2.Enabled = True
        Me.AxSPButton2.Location = New System.Drawing.Point(24, 32)
        Me.AxSPButton2.Name = "AxSPButton2"
        Me.AxSPButton2.OcxState = CType(resources.GetObject("AxSPButton2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxSPButton2.Size = New System.Drawing.Size(64, 64)
        Me.AxSPButton2.TabIndex = 1
        '
        'AxSPButton1
        '
        Me.AxSPButton1.ContainingControl = Me
        Me.AxSPButton1.Enabled = True
        Me.AxSPButton1.Location = New System.Drawing.Point(96, 32)
        Me.AxSPButton1.Name = "AxSPButton1"
        Me.AxSPButton1.OcxState = CType(resources.GetObject("AxSPButton1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxSPButton1.Size = New System.Drawing.Size(64, 64)
        Me.AxSPButton1.TabIndex = 0
        '
        'AxActiveMbus1
        '
        Me.AxActiveMbus1.ContainingControl = Me
        Me.AxActiveMbus1.Enabled = True
        Me.AxActiveMbus1.Location = New System.Drawing.Point(208, 424)
        Me.AxActiveMbus1.Name = "AxActiveMbus1"
        Me.AxActiveMbus1.OcxState = CType(resources.GetObject("AxActiveMbus1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxActiveMbus1.Size = New System.Drawing.Size(37, 37)
        Me.AxActiveMbus1.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(712, 478)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Monitoreo de Temperatura"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.AxTrendX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.AxLCDPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLCDPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLCDPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxInstrument3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxInstrument2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxInstrument1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Comandos.ResumeLayout(False)
        CType(Me.AxLedX3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLedX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLedX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxSPButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxSPButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxActiveMbus1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
