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
                components.Dispose()
            End If
        Finally
            ' This must come last, after the form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents memA2 As System.Windows.Forms.TextBox
    Friend WithEvents memA8 As System.Windows.Forms.TextBox
    Friend WithEvents memA3 As System.Windows.Forms.TextBox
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
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents rMemA8 As System.Windows.Forms.Button
    Friend WithEvents rMemA7 As System.Windows.Forms.Button
    Friend WithEvents rMemA6 As System.Windows.Forms.Button
    Friend WithEvents rMem9 As System.Windows.Forms.Button
    Friend WithEvents ClearAll As System.Windows.Forms.Button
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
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
