<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose releases this container only when something has assigned it. If it is never set, it
    ''' stays Nothing and Dispose skips it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These control fields are declared WithEvents, so any Handles clause naming them binds
    ''' automatically. Assigning a different control to one of these fields moves those handlers to
    ''' the new control.
    ''' </summary>
    Friend WithEvents numMaxZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents radSatellite As System.Windows.Forms.RadioButton
    Friend WithEvents radHybrid As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents cmsCCP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtASV As System.Windows.Forms.TextBox
    Friend WithEvents picSaSat As System.Windows.Forms.PictureBox
    Friend WithEvents picLSSat As System.Windows.Forms.PictureBox
    Friend WithEvents picSfSat As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents picLVHy As System.Windows.Forms.PictureBox
    Friend WithEvents picLvSat As System.Windows.Forms.PictureBox
    Friend WithEvents tabOutput As System.Windows.Forms.TabControl
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblBlipSize As System.Windows.Forms.Label
    Friend WithEvents numSwitch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents datSetup As System.Windows.Forms.DataGridView
    Friend WithEvents clmID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVehicle As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a button column, so its cells show as clickable buttons rather than editable text.
    ''' Clicks on them arrive through the datSetup grid's cell events, not through a Button control.
    ''' </summary>
    Friend WithEvents clmColor As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents clmOccurances As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblBlipColor As System.Windows.Forms.Label
    Friend WithEvents tabPlotOutput As System.Windows.Forms.TabPage
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents txtPawnOut As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The arrays below use CarTypes as their upper bound, not their length, so each holds 212
    ''' entries indexed 0 to 211. Field initializers run in declaration order, so this line must
    ''' stay above them. Changing CarTypes later does not resize the arrays.
    ''' </summary>
    Private CarTypes As Integer = 211
    Private BarScroll As New Point
    ''' <summary>
    ''' CarNames, ColorArray, CarCounted and CarCounts are all sized from the same bound, so any
    ''' index from 0 to 211 is valid in each of them.
    ''' </summary>
    Private CarNames(CarTypes) As String
    Private ColorArray(CarTypes) As Color
    Private CarCounted(CarTypes) As Boolean
    Private CarCounts(CarTypes) As Integer
    Private BlipSize As Integer = 4
    ''' <summary>
    ''' NewPic is 24bpp RGB, which has no alpha channel. The city bitmaps keep the default 32bpp
    ''' ARGB: their picture boxes size themselves to the image, and Mono does not repaint such a
    ''' box when its image is a 24bpp one. Each map bitmap has its own fixed size, so drawing code
    ''' has to use the matching bitmap for each map.
    ''' </summary>
    Private NewPic As New Bitmap(512, 512, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
    Private NewLSPic As New Bitmap(737, 565)
    Private NewSFPic As New Bitmap(520, 595)
    Private NewLVPic As New Bitmap(637, 634)
    ''' <summary>
    ''' Like the city bitmaps, this one uses the default 32bpp ARGB format, so the key keeps an
    ''' alpha channel.
    ''' </summary>
    Private Key As New Bitmap(340, 375)
    Private CarNums As Integer
    Private Occ As Integer = 0
    Private OutlineColor As Color = Color.Black
    Private XPos As Integer
    Private YPos As Integer = 8
    Private DrawPen As Pen
    Private DrawREC As Rectangle
    Private DrawFlag As Boolean = False
    Private StartPoint As Point
    Private CanvasBMP As Bitmap
    Private CanvasGO As Graphics
    Private StartCoord As Point
    Private EndCoord As Point
    Private LineColor As Color = Color.Red
    Private LineThickness As Integer = 2
    Private LineTransparency As Integer = 255

    ''' <summary>
    ''' Visual Basic runs the field initializers above before this body, so every bitmap and array
    ''' already exists by the time InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization. Managed objects such as
            ' the container are then left alone, and only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
