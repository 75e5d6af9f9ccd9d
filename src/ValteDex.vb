<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValteDex
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component list
        ' throws, so the form's window handle is still released.
        Try
            ' disposing is False when the finalizer calls this, and other managed objects must not
            ' be touched then. components stays Nothing if the designer never created it, hence
            ' the check.
            If disposing AndAlso components IsNot Nothing Then
                ' Only components placed in this container are released here; the controls in
                ' Me.Controls are released by MyBase.Dispose, since a control disposes its child
                ' controls.
                components.Dispose()
            End If
        Finally
            ' This must come last, after the form's own components are released.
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.Abrir = New System.Windows.Forms.ToolStripButton()
        Me.Guardar = New System.Windows.Forms.ToolStripButton()
        Me.SaveAs = New System.Windows.Forms.ToolStripButton()
        Me.Help = New System.Windows.Forms.ToolStripButton()
        Me.Register = New System.Windows.Forms.ToolStripButton()
        Me.Resize = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.AlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.Calculo = New System.Windows.Forms.TextBox()
        Me.Resultado = New System.Windows.Forms.TextBox()
        Me.LPar = New System.Windows.Forms.Button()
        Me.Rpar = New System.Windows.Forms.Button()
        Me.Borar = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.b7 = New System.Windows.Forms.Button()
        Me.b8 = New System.Windows.Forms.Button()
        Me.b9 = New System.Windows.Forms.Button()
        Me.bDiv = New System.Windows.Forms.Button()
        Me.b4 = New System.Windows.Forms.Button()
        Me.b5 = New System.Windows.Forms.Button()
        Me.b6 = New System.Windows.Forms.Button()
        Me.bMult = New System.Windows.Forms.Button()
        Me.b1 = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.b3 = New System.Windows.Forms.Button()
        Me.bMin = New System.Windows.Forms.Button()
        Me.b0 = New System.Windows.Forms.Button()
        Me.bPoint = New System.Windows.Forms.Button()
        Me.cmdEquals = New System.Windows.Forms.Button()
        Me.bPlus = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FileName = New System.Windows.Forms.TextBox()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.BarChart = New System.Windows.Forms.TabPage()
        Me.LineChart = New System.Windows.Forms.TabPage()
        Me.PieChart = New System.Windows.Forms.TabPage()
        Me.History = New System.Windows.Forms.TabPage()
        Me.Memories = New System.Windows.Forms.TabPage()
        Me.NoPie = New System.Windows.Forms.Label()
        Me.Historial = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ExpHistory = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblA1 = New System.Windows.Forms.TextBox()
        Me.memA1 = New System.Windows.Forms.TextBox()
        Me.wMemA1 = New System.Windows.Forms.Button()
        Me.rMemA1 = New System.Windows.Forms.Button()
        Me.lblA2 = New System.Windows.Forms.TextBox()
        Me.memA2 = New System.Windows.Forms.TextBox()
        Me.wMemA2 = New System.Windows.Forms.Button()
        Me.rMemA2 = New System.Windows.Forms.Button()
        Me.lblA3 = New System.Windows.Forms.TextBox()
        Me.memA3 = New System.Windows.Forms.TextBox()
        Me.wMemA3 = New System.Windows.Forms.Button()
        Me.rMemA3 = New System.Windows.Forms.Button()
        Me.lblA4 = New System.Windows.Forms.TextBox()
        Me.memA4 = New System.Windows.Forms.TextBox()
        Me.wMemA4 = New System.Windows.Forms.Button()
        Me.rMemA4 = New System.Windows.Forms.Button()
        Me.lblA5 = New System.Windows.Forms.TextBox()
        Me.memA5 = New System.Windows.Forms.TextBox()
        Me.wMemA5 = New System.Windows.Forms.Button()
        Me.rMemA5 = New System.Windows.Forms.Button()
        Me.lblA6 = New System.Windows.Forms.TextBox()
        Me.memA6 = New System.Windows.Forms.TextBox()
        Me.wMemA6 = New System.Windows.Forms.Button()
        Me.rMemA6 = New System.Windows.Forms.Button()
        Me.lblA7 = New System.Windows.Forms.TextBox()
        Me.memA7 = New System.Windows.Forms.TextBox()
        Me.wMemA7 = New System.Windows.Forms.Button()
        Me.rMemA7 = New System.Windows.Forms.Button()
        Me.lblA8 = New System.Windows.Forms.TextBox()
        Me.memA8 = New System.Windows.Forms.TextBox()
        Me.wMemA8 = New System.Windows.Forms.Button()
        Me.rMemA8 = New System.Windows.Forms.Button()
        Me.lblA9 = New System.Windows.Forms.TextBox()
        Me.memA9 = New System.Windows.Forms.TextBox()
        Me.wMemA9 = New System.Windows.Forms.Button()
        Me.rMem9 = New System.Windows.Forms.Button()
        Me.lblA10 = New System.Windows.Forms.TextBox()
        Me.memA10 = New System.Windows.Forms.TextBox()
        Me.wMemA10 = New System.Windows.Forms.Button()
        Me.rMem10 = New System.Windows.Forms.Button()
        Me.lblA11 = New System.Windows.Forms.TextBox()
        Me.memA11 = New System.Windows.Forms.TextBox()
        Me.wMemA11 = New System.Windows.Forms.Button()
        Me.rMem11 = New System.Windows.Forms.Button()
        Me.lblA12 = New System.Windows.Forms.TextBox()
        Me.memA12 = New System.Windows.Forms.TextBox()
        Me.wMemA12 = New System.Windows.Forms.Button()
        Me.rMem12 = New System.Windows.Forms.Button()
        Me.Months = New System.Windows.Forms.Button()
        Me.ClearAll = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ExpAll = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Remove_ads = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.PieChart.SuspendLayout()
        Me.History.SuspendLayout()
        Me.Memories.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Nuevo, Me.Abrir, Me.Guardar, Me.SaveAs, Me.Help, Me.Register, Me.Resize, Me.ToolStripSplitButton1})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'Nuevo
        '
        Me.Nuevo.Name = "Nuevo"
        Me.Nuevo.Text = "New"
        '
        'Abrir
        '
        Me.Abrir.Name = "Abrir"
        Me.Abrir.Text = "Open"
        '
        'Guardar
        '
        Me.Guardar.Name = "Guardar"
        Me.Guardar.Text = "Save"
        '
        'SaveAs
        '
        Me.SaveAs.Name = "SaveAs"
        Me.SaveAs.Text = "Save as"
        '
        'Help
        '
        Me.Help.Name = "Help"
        Me.Help.Text = "Help"
        '
        'Register
        '
        Me.Register.Name = "Register"
        Me.Register.Text = "Register"
        '
        'Resize
        '
        Me.Resize.Name = "Resize"
        Me.Resize.Text = "Resize"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwaysOnTop})
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "Options"
        '
        'AlwaysOnTop
        '
        Me.AlwaysOnTop.Name = "AlwaysOnTop"
        Me.AlwaysOnTop.Text = "Always on top"
        '
        'Calculo
        '
        Me.Calculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Calculo.Location = New System.Drawing.Point(10, 35)
        Me.Calculo.Name = "Calculo"
        Me.Calculo.Size = New System.Drawing.Size(320, 26)
        '
        'Resultado
        '
        Me.Resultado.BackColor = System.Drawing.Color.Black
        Me.Resultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Resultado.ForeColor = System.Drawing.Color.White
        Me.Resultado.Location = New System.Drawing.Point(10, 67)
        Me.Resultado.Name = "Resultado"
        Me.Resultado.Size = New System.Drawing.Size(320, 26)
        '
        'LPar
        '
        Me.LPar.Location = New System.Drawing.Point(10, 105)
        Me.LPar.Name = "LPar"
        Me.LPar.Size = New System.Drawing.Size(75, 45)
        Me.LPar.Text = "("
        '
        'Rpar
        '
        Me.Rpar.Location = New System.Drawing.Point(92, 105)
        Me.Rpar.Name = "Rpar"
        Me.Rpar.Size = New System.Drawing.Size(75, 45)
        Me.Rpar.Text = ")"
        '
        'Borar
        '
        Me.Borar.Location = New System.Drawing.Point(174, 105)
        Me.Borar.Name = "Borar"
        Me.Borar.Size = New System.Drawing.Size(75, 45)
        Me.Borar.Text = "Back"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(256, 105)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 45)
        Me.cmdClear.Text = "C"
        '
        'b7
        '
        Me.b7.Location = New System.Drawing.Point(10, 155)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(75, 45)
        Me.b7.Text = "7"
        '
        'b8
        '
        Me.b8.Location = New System.Drawing.Point(92, 155)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(75, 45)
        Me.b8.Text = "8"
        '
        'b9
        '
        Me.b9.Location = New System.Drawing.Point(174, 155)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(75, 45)
        Me.b9.Text = "9"
        '
        'bDiv
        '
        Me.bDiv.Location = New System.Drawing.Point(256, 155)
        Me.bDiv.Name = "bDiv"
        Me.bDiv.Size = New System.Drawing.Size(75, 45)
        Me.bDiv.Text = "/"
        '
        'b4
        '
        Me.b4.Location = New System.Drawing.Point(10, 205)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(75, 45)
        Me.b4.Text = "4"
        '
        'b5
        '
        Me.b5.Location = New System.Drawing.Point(92, 205)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(75, 45)
        Me.b5.Text = "5"
        '
        'b6
        '
        Me.b6.Location = New System.Drawing.Point(174, 205)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(75, 45)
        Me.b6.Text = "6"
        '
        'bMult
        '
        Me.bMult.Location = New System.Drawing.Point(256, 205)
        Me.bMult.Name = "bMult"
        Me.bMult.Size = New System.Drawing.Size(75, 45)
        Me.bMult.Text = "*"
        '
        'b1
        '
        Me.b1.Location = New System.Drawing.Point(10, 255)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(75, 45)
        Me.b1.Text = "1"
        '
        'b2
        '
        Me.b2.Location = New System.Drawing.Point(92, 255)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(75, 45)
        Me.b2.Text = "2"
        '
        'b3
        '
        Me.b3.Location = New System.Drawing.Point(174, 255)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(75, 45)
        Me.b3.Text = "3"
        '
        'bMin
        '
        Me.bMin.Location = New System.Drawing.Point(256, 255)
        Me.bMin.Name = "bMin"
        Me.bMin.Size = New System.Drawing.Size(75, 45)
        Me.bMin.Text = "-"
        '
        'b0
        '
        Me.b0.Location = New System.Drawing.Point(10, 305)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(75, 45)
        Me.b0.Text = "0"
        '
        'bPoint
        '
        Me.bPoint.Location = New System.Drawing.Point(92, 305)
        Me.bPoint.Name = "bPoint"
        Me.bPoint.Size = New System.Drawing.Size(75, 45)
        Me.bPoint.Text = "."
        '
        'cmdEquals
        '
        Me.cmdEquals.Location = New System.Drawing.Point(174, 305)
        Me.cmdEquals.Name = "cmdEquals"
        Me.cmdEquals.Size = New System.Drawing.Size(75, 45)
        Me.cmdEquals.Text = "="
        '
        'bPlus
        '
        Me.bPlus.Location = New System.Drawing.Point(256, 305)
        Me.bPlus.Name = "bPlus"
        Me.bPlus.Size = New System.Drawing.Size(75, 45)
        Me.bPlus.Text = "+"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(10, 362)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "ValteDex on the web"
        '
        'FileName
        '
        Me.FileName.Location = New System.Drawing.Point(10, 385)
        Me.FileName.Name = "FileName"
        Me.FileName.Size = New System.Drawing.Size(320, 20)
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.BarChart)
        Me.Tab.Controls.Add(Me.LineChart)
        Me.Tab.Controls.Add(Me.PieChart)
        Me.Tab.Controls.Add(Me.History)
        Me.Tab.Controls.Add(Me.Memories)
        Me.Tab.Location = New System.Drawing.Point(340, 30)
        Me.Tab.Name = "Tab"
        Me.Tab.Size = New System.Drawing.Size(380, 478)
        '
        'BarChart
        '
        Me.BarChart.Name = "BarChart"
        Me.BarChart.Text = "Bar chart"
        '
        'LineChart
        '
        Me.LineChart.Name = "LineChart"
        Me.LineChart.Text = "Line chart"
        '
        'PieChart
        '
        Me.PieChart.Controls.Add(Me.NoPie)
        Me.PieChart.Name = "PieChart"
        Me.PieChart.Text = "Pie chart"
        '
        'History
        '
        Me.History.Controls.Add(Me.Historial)
        Me.History.Controls.Add(Me.Button1)
        Me.History.Controls.Add(Me.ExpHistory)
        Me.History.Name = "History"
        Me.History.Text = "History"
        '
        'Memories
        '
        Me.Memories.Controls.Add(Me.Label3)
        Me.Memories.Controls.Add(Me.Label4)
        Me.Memories.Controls.Add(Me.lblA1)
        Me.Memories.Controls.Add(Me.memA1)
        Me.Memories.Controls.Add(Me.wMemA1)
        Me.Memories.Controls.Add(Me.rMemA1)
        Me.Memories.Controls.Add(Me.lblA2)
        Me.Memories.Controls.Add(Me.memA2)
        Me.Memories.Controls.Add(Me.wMemA2)
        Me.Memories.Controls.Add(Me.rMemA2)
        Me.Memories.Controls.Add(Me.lblA3)
        Me.Memories.Controls.Add(Me.memA3)
        Me.Memories.Controls.Add(Me.wMemA3)
        Me.Memories.Controls.Add(Me.rMemA3)
        Me.Memories.Controls.Add(Me.lblA4)
        Me.Memories.Controls.Add(Me.memA4)
        Me.Memories.Controls.Add(Me.wMemA4)
        Me.Memories.Controls.Add(Me.rMemA4)
        Me.Memories.Controls.Add(Me.lblA5)
        Me.Memories.Controls.Add(Me.memA5)
        Me.Memories.Controls.Add(Me.wMemA5)
        Me.Memories.Controls.Add(Me.rMemA5)
        Me.Memories.Controls.Add(Me.lblA6)
        Me.Memories.Controls.Add(Me.memA6)
        Me.Memories.Controls.Add(Me.wMemA6)
        Me.Memories.Controls.Add(Me.rMemA6)
        Me.Memories.Controls.Add(Me.lblA7)
        Me.Memories.Controls.Add(Me.memA7)
        Me.Memories.Controls.Add(Me.wMemA7)
        Me.Memories.Controls.Add(Me.rMemA7)
        Me.Memories.Controls.Add(Me.lblA8)
        Me.Memories.Controls.Add(Me.memA8)
        Me.Memories.Controls.Add(Me.wMemA8)
        Me.Memories.Controls.Add(Me.rMemA8)
        Me.Memories.Controls.Add(Me.lblA9)
        Me.Memories.Controls.Add(Me.memA9)
        Me.Memories.Controls.Add(Me.wMemA9)
        Me.Memories.Controls.Add(Me.rMem9)
        Me.Memories.Controls.Add(Me.lblA10)
        Me.Memories.Controls.Add(Me.memA10)
        Me.Memories.Controls.Add(Me.wMemA10)
        Me.Memories.Controls.Add(Me.rMem10)
        Me.Memories.Controls.Add(Me.lblA11)
        Me.Memories.Controls.Add(Me.memA11)
        Me.Memories.Controls.Add(Me.wMemA11)
        Me.Memories.Controls.Add(Me.rMem11)
        Me.Memories.Controls.Add(Me.lblA12)
        Me.Memories.Controls.Add(Me.memA12)
        Me.Memories.Controls.Add(Me.wMemA12)
        Me.Memories.Controls.Add(Me.rMem12)
        Me.Memories.Controls.Add(Me.Months)
        Me.Memories.Controls.Add(Me.ClearAll)
        Me.Memories.Controls.Add(Me.Button2)
        Me.Memories.Controls.Add(Me.ExpAll)
        Me.Memories.Name = "Memories"
        Me.Memories.Text = "Memories"
        '
        'NoPie
        '
        Me.NoPie.AutoSize = True
        Me.NoPie.Location = New System.Drawing.Point(10, 20)
        Me.NoPie.Name = "NoPie"
        Me.NoPie.Text = "The pie chart needs a licence key: click Register to enter one."
        '
        'Historial
        '
        Me.Historial.Location = New System.Drawing.Point(5, 5)
        Me.Historial.Multiline = True
        Me.Historial.Name = "Historial"
        Me.Historial.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Historial.Size = New System.Drawing.Size(362, 400)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 412)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Clear history"
        '
        'ExpHistory
        '
        Me.ExpHistory.Location = New System.Drawing.Point(115, 412)
        Me.ExpHistory.Name = "ExpHistory"
        Me.ExpHistory.Size = New System.Drawing.Size(100, 30)
        Me.ExpHistory.Text = "Export history"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Tag"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(120, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Value"
        '
        'lblA1
        '
        Me.lblA1.Location = New System.Drawing.Point(5, 25)
        Me.lblA1.Name = "lblA1"
        Me.lblA1.Size = New System.Drawing.Size(110, 20)
        '
        'memA1
        '
        Me.memA1.Location = New System.Drawing.Point(120, 25)
        Me.memA1.Name = "memA1"
        Me.memA1.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA1
        '
        Me.wMemA1.Location = New System.Drawing.Point(235, 24)
        Me.wMemA1.Name = "wMemA1"
        Me.wMemA1.Size = New System.Drawing.Size(60, 24)
        Me.wMemA1.Text = "MS 1"
        '
        'rMemA1
        '
        Me.rMemA1.Location = New System.Drawing.Point(300, 24)
        Me.rMemA1.Name = "rMemA1"
        Me.rMemA1.Size = New System.Drawing.Size(60, 24)
        Me.rMemA1.Text = "MR 1"
        '
        'lblA2
        '
        Me.lblA2.Location = New System.Drawing.Point(5, 55)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(110, 20)
        '
        'memA2
        '
        Me.memA2.Location = New System.Drawing.Point(120, 55)
        Me.memA2.Name = "memA2"
        Me.memA2.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA2
        '
        Me.wMemA2.Location = New System.Drawing.Point(235, 54)
        Me.wMemA2.Name = "wMemA2"
        Me.wMemA2.Size = New System.Drawing.Size(60, 24)
        Me.wMemA2.Text = "MS 2"
        '
        'rMemA2
        '
        Me.rMemA2.Location = New System.Drawing.Point(300, 54)
        Me.rMemA2.Name = "rMemA2"
        Me.rMemA2.Size = New System.Drawing.Size(60, 24)
        Me.rMemA2.Text = "MR 2"
        '
        'lblA3
        '
        Me.lblA3.Location = New System.Drawing.Point(5, 85)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(110, 20)
        '
        'memA3
        '
        Me.memA3.Location = New System.Drawing.Point(120, 85)
        Me.memA3.Name = "memA3"
        Me.memA3.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA3
        '
        Me.wMemA3.Location = New System.Drawing.Point(235, 84)
        Me.wMemA3.Name = "wMemA3"
        Me.wMemA3.Size = New System.Drawing.Size(60, 24)
        Me.wMemA3.Text = "MS 3"
        '
        'rMemA3
        '
        Me.rMemA3.Location = New System.Drawing.Point(300, 84)
        Me.rMemA3.Name = "rMemA3"
        Me.rMemA3.Size = New System.Drawing.Size(60, 24)
        Me.rMemA3.Text = "MR 3"
        '
        'lblA4
        '
        Me.lblA4.Location = New System.Drawing.Point(5, 115)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(110, 20)
        '
        'memA4
        '
        Me.memA4.Location = New System.Drawing.Point(120, 115)
        Me.memA4.Name = "memA4"
        Me.memA4.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA4
        '
        Me.wMemA4.Location = New System.Drawing.Point(235, 114)
        Me.wMemA4.Name = "wMemA4"
        Me.wMemA4.Size = New System.Drawing.Size(60, 24)
        Me.wMemA4.Text = "MS 4"
        '
        'rMemA4
        '
        Me.rMemA4.Location = New System.Drawing.Point(300, 114)
        Me.rMemA4.Name = "rMemA4"
        Me.rMemA4.Size = New System.Drawing.Size(60, 24)
        Me.rMemA4.Text = "MR 4"
        '
        'lblA5
        '
        Me.lblA5.Location = New System.Drawing.Point(5, 145)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(110, 20)
        '
        'memA5
        '
        Me.memA5.Location = New System.Drawing.Point(120, 145)
        Me.memA5.Name = "memA5"
        Me.memA5.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA5
        '
        Me.wMemA5.Location = New System.Drawing.Point(235, 144)
        Me.wMemA5.Name = "wMemA5"
        Me.wMemA5.Size = New System.Drawing.Size(60, 24)
        Me.wMemA5.Text = "MS 5"
        '
        'rMemA5
        '
        Me.rMemA5.Location = New System.Drawing.Point(300, 144)
        Me.rMemA5.Name = "rMemA5"
        Me.rMemA5.Size = New System.Drawing.Size(60, 24)
        Me.rMemA5.Text = "MR 5"
        '
        'lblA6
        '
        Me.lblA6.Location = New System.Drawing.Point(5, 175)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(110, 20)
        '
        'memA6
        '
        Me.memA6.Location = New System.Drawing.Point(120, 175)
        Me.memA6.Name = "memA6"
        Me.memA6.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA6
        '
        Me.wMemA6.Location = New System.Drawing.Point(235, 174)
        Me.wMemA6.Name = "wMemA6"
        Me.wMemA6.Size = New System.Drawing.Size(60, 24)
        Me.wMemA6.Text = "MS 6"
        '
        'rMemA6
        '
        Me.rMemA6.Location = New System.Drawing.Point(300, 174)
        Me.rMemA6.Name = "rMemA6"
        Me.rMemA6.Size = New System.Drawing.Size(60, 24)
        Me.rMemA6.Text = "MR 6"
        '
        'lblA7
        '
        Me.lblA7.Location = New System.Drawing.Point(5, 205)
        Me.lblA7.Name = "lblA7"
        Me.lblA7.Size = New System.Drawing.Size(110, 20)
        '
        'memA7
        '
        Me.memA7.Location = New System.Drawing.Point(120, 205)
        Me.memA7.Name = "memA7"
        Me.memA7.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA7
        '
        Me.wMemA7.Location = New System.Drawing.Point(235, 204)
        Me.wMemA7.Name = "wMemA7"
        Me.wMemA7.Size = New System.Drawing.Size(60, 24)
        Me.wMemA7.Text = "MS 7"
        '
        'rMemA7
        '
        Me.rMemA7.Location = New System.Drawing.Point(300, 204)
        Me.rMemA7.Name = "rMemA7"
        Me.rMemA7.Size = New System.Drawing.Size(60, 24)
        Me.rMemA7.Text = "MR 7"
        '
        'lblA8
        '
        Me.lblA8.Location = New System.Drawing.Point(5, 235)
        Me.lblA8.Name = "lblA8"
        Me.lblA8.Size = New System.Drawing.Size(110, 20)
        '
        'memA8
        '
        Me.memA8.Location = New System.Drawing.Point(120, 235)
        Me.memA8.Name = "memA8"
        Me.memA8.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA8
        '
        Me.wMemA8.Location = New System.Drawing.Point(235, 234)
        Me.wMemA8.Name = "wMemA8"
        Me.wMemA8.Size = New System.Drawing.Size(60, 24)
        Me.wMemA8.Text = "MS 8"
        '
        'rMemA8
        '
        Me.rMemA8.Location = New System.Drawing.Point(300, 234)
        Me.rMemA8.Name = "rMemA8"
        Me.rMemA8.Size = New System.Drawing.Size(60, 24)
        Me.rMemA8.Text = "MR 8"
        '
        'lblA9
        '
        Me.lblA9.Location = New System.Drawing.Point(5, 265)
        Me.lblA9.Name = "lblA9"
        Me.lblA9.Size = New System.Drawing.Size(110, 20)
        '
        'memA9
        '
        Me.memA9.Location = New System.Drawing.Point(120, 265)
        Me.memA9.Name = "memA9"
        Me.memA9.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA9
        '
        Me.wMemA9.Location = New System.Drawing.Point(235, 264)
        Me.wMemA9.Name = "wMemA9"
        Me.wMemA9.Size = New System.Drawing.Size(60, 24)
        Me.wMemA9.Text = "MS 9"
        '
        'rMem9
        '
        Me.rMem9.Location = New System.Drawing.Point(300, 264)
        Me.rMem9.Name = "rMem9"
        Me.rMem9.Size = New System.Drawing.Size(60, 24)
        Me.rMem9.Text = "MR 9"
        '
        'lblA10
        '
        Me.lblA10.Location = New System.Drawing.Point(5, 295)
        Me.lblA10.Name = "lblA10"
        Me.lblA10.Size = New System.Drawing.Size(110, 20)
        '
        'memA10
        '
        Me.memA10.Location = New System.Drawing.Point(120, 295)
        Me.memA10.Name = "memA10"
        Me.memA10.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA10
        '
        Me.wMemA10.Location = New System.Drawing.Point(235, 294)
        Me.wMemA10.Name = "wMemA10"
        Me.wMemA10.Size = New System.Drawing.Size(60, 24)
        Me.wMemA10.Text = "MS 10"
        '
        'rMem10
        '
        Me.rMem10.Location = New System.Drawing.Point(300, 294)
        Me.rMem10.Name = "rMem10"
        Me.rMem10.Size = New System.Drawing.Size(60, 24)
        Me.rMem10.Text = "MR 10"
        '
        'lblA11
        '
        Me.lblA11.Location = New System.Drawing.Point(5, 325)
        Me.lblA11.Name = "lblA11"
        Me.lblA11.Size = New System.Drawing.Size(110, 20)
        '
        'memA11
        '
        Me.memA11.Location = New System.Drawing.Point(120, 325)
        Me.memA11.Name = "memA11"
        Me.memA11.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA11
        '
        Me.wMemA11.Location = New System.Drawing.Point(235, 324)
        Me.wMemA11.Name = "wMemA11"
        Me.wMemA11.Size = New System.Drawing.Size(60, 24)
        Me.wMemA11.Text = "MS 11"
        '
        'rMem11
        '
        Me.rMem11.Location = New System.Drawing.Point(300, 324)
        Me.rMem11.Name = "rMem11"
        Me.rMem11.Size = New System.Drawing.Size(60, 24)
        Me.rMem11.Text = "MR 11"
        '
        'lblA12
        '
        Me.lblA12.Location = New System.Drawing.Point(5, 355)
        Me.lblA12.Name = "lblA12"
        Me.lblA12.Size = New System.Drawing.Size(110, 20)
        '
        'memA12
        '
        Me.memA12.Location = New System.Drawing.Point(120, 355)
        Me.memA12.Name = "memA12"
        Me.memA12.Size = New System.Drawing.Size(110, 20)
        '
        'wMemA12
        '
        Me.wMemA12.Location = New System.Drawing.Point(235, 354)
        Me.wMemA12.Name = "wMemA12"
        Me.wMemA12.Size = New System.Drawing.Size(60, 24)
        Me.wMemA12.Text = "MS 12"
        '
        'rMem12
        '
        Me.rMem12.Location = New System.Drawing.Point(300, 354)
        Me.rMem12.Name = "rMem12"
        Me.rMem12.Size = New System.Drawing.Size(60, 24)
        Me.rMem12.Text = "MR 12"
        '
        'Months
        '
        Me.Months.Location = New System.Drawing.Point(5, 395)
        Me.Months.Name = "Months"
        Me.Months.Size = New System.Drawing.Size(70, 30)
        Me.Months.Text = "Months"
        '
        'ClearAll
        '
        Me.ClearAll.Location = New System.Drawing.Point(80, 395)
        Me.ClearAll.Name = "ClearAll"
        Me.ClearAll.Size = New System.Drawing.Size(70, 30)
        Me.ClearAll.Text = "Clear all"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(155, 395)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Text = "Export memories"
        '
        'ExpAll
        '
        Me.ExpAll.Location = New System.Drawing.Point(280, 395)
        Me.ExpAll.Name = "ExpAll"
        Me.ExpAll.Size = New System.Drawing.Size(85, 30)
        Me.ExpAll.Text = "Export all"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 555)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(630, 45)
        '
        'Remove_ads
        '
        Me.Remove_ads.AutoSize = True
        Me.Remove_ads.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Remove_ads.Location = New System.Drawing.Point(640, 570)
        Me.Remove_ads.Name = "Remove_ads"
        Me.Remove_ads.Text = "Remove ads"
        '
        'ValteDex
        '
        Me.ClientSize = New System.Drawing.Size(724, 601)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Calculo)
        Me.Controls.Add(Me.Resultado)
        Me.Controls.Add(Me.LPar)
        Me.Controls.Add(Me.Rpar)
        Me.Controls.Add(Me.Borar)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.b7)
        Me.Controls.Add(Me.b8)
        Me.Controls.Add(Me.b9)
        Me.Controls.Add(Me.bDiv)
        Me.Controls.Add(Me.b4)
        Me.Controls.Add(Me.b5)
        Me.Controls.Add(Me.b6)
        Me.Controls.Add(Me.bMult)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.b3)
        Me.Controls.Add(Me.bMin)
        Me.Controls.Add(Me.b0)
        Me.Controls.Add(Me.bPoint)
        Me.Controls.Add(Me.cmdEquals)
        Me.Controls.Add(Me.bPlus)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Remove_ads)
        Me.Name = "ValteDex"
        Me.Text = "ValteDex"
        Me.Memories.ResumeLayout(False)
        Me.Memories.PerformLayout()
        Me.History.ResumeLayout(False)
        Me.History.PerformLayout()
        Me.PieChart.ResumeLayout(False)
        Me.PieChart.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Each of the twelve memory rows on the Memories tab has a tag box lblAn, a value box memAn, a
    ''' store button wMemAn captioned "MS n" and a recall button captioned "MR n"; row n sits at y =
    ''' 25 + 30 × (n − 1), so row 4 is at 25 + 90 = 115 and row 12 at 355.
    ''' </summary>
    Friend WithEvents memA2 As System.Windows.Forms.TextBox
    Friend WithEvents memA8 As System.Windows.Forms.TextBox
    Friend WithEvents memA3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The lblA fields are editable TextBoxes, not Labels, placed in the "Tag" column at x = 5
    ''' beside the matching memA value box at x = 120.
    ''' </summary>
    Friend WithEvents lblA9 As System.Windows.Forms.TextBox
    Friend WithEvents lblA4 As System.Windows.Forms.TextBox
    Friend WithEvents memA6 As System.Windows.Forms.TextBox
    Friend WithEvents memA1 As System.Windows.Forms.TextBox
    Friend WithEvents lblA8 As System.Windows.Forms.TextBox
    Friend WithEvents lblA3 As System.Windows.Forms.TextBox
    Friend WithEvents memA4 As System.Windows.Forms.TextBox
    Friend WithEvents lblA7 As System.Windows.Forms.TextBox
    Friend WithEvents lblA2 As System.Windows.Forms.TextBox
    Friend WithEvents lblA5 As System.Windows.Forms.TextBox
    Friend WithEvents memA5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is the button captioned "Export memories", placed between Clear all and Export all
    ''' along the bottom of the Memories tab.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Recall buttons for rows 1 to 8 are named rMemA1 to rMemA8, but rows 9 to 12 are named rMem9
    ''' to rMem12 without the A, so code that builds names from one pattern reaches only some of the
    ''' rows.
    ''' </summary>
    Friend WithEvents rMemA1 As System.Windows.Forms.Button
    Friend WithEvents rMemA2 As System.Windows.Forms.Button
    Friend WithEvents rMemA3 As System.Windows.Forms.Button
    Friend WithEvents rMemA4 As System.Windows.Forms.Button
    Friend WithEvents rMemA5 As System.Windows.Forms.Button
    Friend WithEvents rMemA8 As System.Windows.Forms.Button
    Friend WithEvents rMemA7 As System.Windows.Forms.Button
    Friend WithEvents rMemA6 As System.Windows.Forms.Button
    Friend WithEvents rMem9 As System.Windows.Forms.Button
    Friend WithEvents ClearAll As System.Windows.Forms.Button
    ''' <summary>
    ''' Each store button sits at x = 235, one pixel above its row's text boxes, and is 24 pixels
    ''' tall where the boxes are 20.
    ''' </summary>
    Friend WithEvents wMemA5 As System.Windows.Forms.Button
    Friend WithEvents wMemA9 As System.Windows.Forms.Button
    Friend WithEvents wMemA4 As System.Windows.Forms.Button
    Friend WithEvents wMemA8 As System.Windows.Forms.Button
    Friend WithEvents wMemA6 As System.Windows.Forms.Button
    Friend WithEvents wMemA3 As System.Windows.Forms.Button
    Friend WithEvents wMemA1 As System.Windows.Forms.Button
    Friend WithEvents wMemA7 As System.Windows.Forms.Button
    Friend WithEvents wMemA2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Heads the tag column at x = 5; Label4 heads the value column at x = 120, matching the memA
    ''' boxes.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The browser strip is placed at y = 555, below the Tab control that spans y = 30 to 508, and
    ''' with its height of 45 it ends at y = 600, inside the 601-pixel client height.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' Its hand cursor marks it as clickable, and it sits at x = 640, just right of the
    ''' 630-pixel-wide browser strip.
    ''' </summary>
    Friend WithEvents Remove_ads As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Power Packs shapes are not controls, so the OvalShape fields need this container as their
    ''' parent to be drawn on the form.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents OvalShape2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents OvalShape4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    ''' <summary>
    ''' This is the only control on the Pie chart tab, and its text sends the user to the Register
    ''' toolbar button for a licence key.
    ''' </summary>
    Friend WithEvents NoPie As System.Windows.Forms.Label

    ''' <summary>
    ''' Both names are Double, because the As clause covers every name in the list. Fields declared
    ''' with Dim at class level are Private and start at 0.
    ''' </summary>
    Dim Total1, Total2 As Double
    ''' <summary>
    ''' All five are String and start as Nothing, not as an empty string, until something assigns
    ''' them.
    ''' </summary>
    Dim texto, AyudaURL, PrinovexURL, setResultINI, setResultFIN As String

    ''' <summary>
    ''' These Data Visualization charts are declared apart from the other controls but are still
    ''' WithEvents fields.
    ''' </summary>
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Dim Serial1, Serial2, Serial3 As String
    ''' <summary>
    ''' This is False until code assigns it.
    ''' </summary>
    Dim Registered As Boolean
    Dim GetLicenceURL As String

End Class
