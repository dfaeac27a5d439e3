Namespace COMERCIAL
Partial Class FrmCos06
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Private WithEvents Pic8 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd08 As System.Windows.Forms.Label
    Private WithEvents grbInd09 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd09 As System.Windows.Forms.DataGridView
    Private WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Private WithEvents Pic9 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd09 As System.Windows.Forms.Label
    Private WithEvents grbInd10 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd10 As System.Windows.Forms.DataGridView
    Private WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Private WithEvents Pic10 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd10 As System.Windows.Forms.Label
    Private WithEvents grbadm01 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm01 As System.Windows.Forms.DataGridView
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Private WithEvents Pic11 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm01 As System.Windows.Forms.Label
    Private WithEvents grbadm02 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm02 As System.Windows.Forms.DataGridView
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Private WithEvents Pic12 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm02 As System.Windows.Forms.Label
    Private WithEvents grbadm03 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm03 As System.Windows.Forms.DataGridView
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Private WithEvents Pic13 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm03 As System.Windows.Forms.Label
    Private WithEvents grbadm04 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm04 As System.Windows.Forms.DataGridView
    Private WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Private WithEvents Pic14 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm04 As System.Windows.Forms.Label
    Private WithEvents grbadm05 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm05 As System.Windows.Forms.DataGridView
    Private WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Private WithEvents Pic15 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm05 As System.Windows.Forms.Label
    Private WithEvents grbadm06 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm06 As System.Windows.Forms.DataGridView
    Private WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Private WithEvents Pic16 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm06 As System.Windows.Forms.Label
    Private WithEvents grbadm07 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm07 As System.Windows.Forms.DataGridView
    Private WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Private WithEvents Pic17 As System.Windows.Forms.PictureBox
    Private WithEvents lblAdm07 As System.Windows.Forms.Label
    Private WithEvents grbadm08 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAdm08 As System.Windows.Forms.DataGridView

End Class
End Namespace
