Partial Class ValteDex
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextDisplay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Calculo As System.Windows.Forms.TextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdEquals As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Resultado As System.Windows.Forms.TextBox
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents bDiv As System.Windows.Forms.Button
    Friend WithEvents bMult As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents bMin As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents bPlus As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents bPoint As System.Windows.Forms.Button
    Friend WithEvents b0 As System.Windows.Forms.Button
    Friend WithEvents Rpar As System.Windows.Forms.Button
    Friend WithEvents LPar As System.Windows.Forms.Button
    Friend WithEvents Borar As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Guardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Abrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents AlwaysOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    Public Sub New()
        AyudaURL = "http://www.calcvendor.example/calculator/Documentation.html"
        PrinovexURL = "http://www.calcvendor.example/calculator/Product.html"
        Serial1 = "SERIAL-PLACEHOLDER-1"
        Serial2 = "SERIAL-PLACEHOLDER-2"
        Serial3 = "SERIAL-PLACEHOLDER-3"
        GetLicenceURL = "http://www.calcvendor.example/calculator/Buy.html"
        InitializeComponent()
    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FileName As System.Windows.Forms.TextBox
    Friend WithEvents ClearStart As System.Windows.Forms.CheckBox
    Friend WithEvents Register As System.Windows.Forms.ToolStripButton
    Friend WithEvents Registro As System.Windows.Forms.TextBox
    Friend WithEvents Resize As System.Windows.Forms.ToolStripButton
    Friend WithEvents PieChart As System.Windows.Forms.TabPage
    Friend WithEvents LineChart As System.Windows.Forms.TabPage
    Friend WithEvents BarChart As System.Windows.Forms.TabPage
    Friend WithEvents History As System.Windows.Forms.TabPage
    Friend WithEvents ExpAll As System.Windows.Forms.Button
    Friend WithEvents ExpHistory As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Historial As System.Windows.Forms.TextBox
    Friend WithEvents Memories As System.Windows.Forms.TabPage
    Friend WithEvents Months As System.Windows.Forms.Button
    Friend WithEvents wMemA12 As System.Windows.Forms.Button
    Friend WithEvents wMemA11 As System.Windows.Forms.Button
    Friend WithEvents wMemA10 As System.Windows.Forms.Button
    Friend WithEvents rMem12 As System.Windows.Forms.Button
    Friend WithEvents rMem11 As System.Windows.Forms.Button
    Friend WithEvents rMem10 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents memA12 As System.Windows.Forms.TextBox
    Friend WithEvents lblA12 As System.Windows.Forms.TextBox
    Friend WithEvents memA11 As System.Windows.Forms.TextBox
    Friend WithEvents lblA11 As System.Windows.Forms.TextBox
    Friend WithEvents memA10 As System.Windows.Forms.TextBox
    Friend WithEvents lblA10 As System.Windows.Forms.TextBox
    Friend WithEvents memA9 As System.Windows.Forms.TextBox
    Friend WithEvents lblA6 As System.Windows.Forms.TextBox
    Friend WithEvents lblA1 As System.Windows.Forms.TextBox
    Friend WithEvents memA7 As System.Windows.Forms.TextBox

End Class
