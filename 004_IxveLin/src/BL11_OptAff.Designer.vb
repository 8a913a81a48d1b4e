<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL11_OptAff
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
    Public WithEvents imgTPL As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents chk_Notas As System.Windows.Forms.CheckBox
    Public WithEvents chk_AffCota As System.Windows.Forms.CheckBox
    Public WithEvents chk_Notas_ArtNorme As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgTPL = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.chk_Notas = New System.Windows.Forms.CheckBox
        Me.chk_AffCota = New System.Windows.Forms.CheckBox
        Me.chk_Notas_ArtNorme = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Location = New System.Drawing.Point(4, 4)
        Me.imgQUIT.Size = New System.Drawing.Size(24, 24)
        Me.imgQUIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgQUIT)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 4)
        Me.imgVALIDER.Size = New System.Drawing.Size(24, 24)
        Me.imgVALIDER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgVALIDER)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(60, 4)
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(24, 24)
        Me.imgAPPLIQUER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(88, 4)
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(116, 4)
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Location = New System.Drawing.Point(144, 4)
        Me.imgSAVE.Size = New System.Drawing.Size(24, 24)
        Me.imgSAVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgSAVE)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Location = New System.Drawing.Point(172, 4)
        Me.imgLOAD.Size = New System.Drawing.Size(24, 24)
        Me.imgLOAD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgLOAD)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Location = New System.Drawing.Point(200, 4)
        Me.imgTPL.Size = New System.Drawing.Size(24, 24)
        Me.imgTPL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgTPL)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Location = New System.Drawing.Point(228, 4)
        Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
        Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAIDE)
        Me.chk_Notas.Name = "chk_Notas"
        Me.chk_Notas.Location = New System.Drawing.Point(8, 40)
        Me.chk_Notas.Size = New System.Drawing.Size(330, 20)
        Me.chk_Notas.Text = "#-854#''notas"
        Me.Controls.Add(Me.chk_Notas)
        Me.chk_AffCota.Name = "chk_AffCota"
        Me.chk_AffCota.Location = New System.Drawing.Point(8, 64)
        Me.chk_AffCota.Size = New System.Drawing.Size(330, 20)
        Me.chk_AffCota.Text = "#-447#''cotations"
        Me.Controls.Add(Me.chk_AffCota)
        Me.chk_Notas_ArtNorme.Name = "chk_Notas_ArtNorme"
        Me.chk_Notas_ArtNorme.Location = New System.Drawing.Point(8, 88)
        Me.chk_Notas_ArtNorme.Size = New System.Drawing.Size(330, 20)
        Me.chk_Notas_ArtNorme.Text = "Notas : articles de la norme"
        Me.Controls.Add(Me.chk_Notas_ArtNorme)
        Me.KeyPreview = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(340, 122)
        Me.Text = "Attaches de tubes soudés - options d'affichage"
        Me.Name = "BL11_OptAff"
        Me.ResumeLayout(False)
    End Sub
End Class
