Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents P84 As System.Windows.Forms.PictureBox
    Friend WithEvents P85 As System.Windows.Forms.PictureBox
    Friend WithEvents P86 As System.Windows.Forms.PictureBox
    Friend WithEvents P87 As System.Windows.Forms.PictureBox
    Friend WithEvents P88 As System.Windows.Forms.PictureBox
    Friend WithEvents P89 As System.Windows.Forms.PictureBox
    Friend WithEvents P90 As System.Windows.Forms.PictureBox
    Friend WithEvents P91 As System.Windows.Forms.PictureBox
    Friend WithEvents P92 As System.Windows.Forms.PictureBox
    Friend WithEvents P93 As System.Windows.Forms.PictureBox
    Friend WithEvents P94 As System.Windows.Forms.PictureBox
    Friend WithEvents P95 As System.Windows.Forms.PictureBox
    Friend WithEvents P96 As System.Windows.Forms.PictureBox
    Friend WithEvents P97 As System.Windows.Forms.PictureBox
    Friend WithEvents P98 As System.Windows.Forms.PictureBox
    Friend WithEvents P99 As System.Windows.Forms.PictureBox
    Friend WithEvents P20 As System.Windows.Forms.PictureBox
    Friend WithEvents P100 As System.Windows.Forms.PictureBox
    Friend WithEvents P101 As System.Windows.Forms.PictureBox
    Friend WithEvents P102 As System.Windows.Forms.PictureBox
    Friend WithEvents P103 As System.Windows.Forms.PictureBox
    Friend WithEvents P104 As System.Windows.Forms.PictureBox
    Friend WithEvents P105 As System.Windows.Forms.PictureBox
    Friend WithEvents P106 As System.Windows.Forms.PictureBox
    Friend WithEvents P107 As System.Windows.Forms.PictureBox
    Friend WithEvents P108 As System.Windows.Forms.PictureBox
    Friend WithEvents P109 As System.Windows.Forms.PictureBox
    Friend WithEvents P110 As System.Windows.Forms.PictureBox
    Friend WithEvents P111 As System.Windows.Forms.PictureBox
    Friend WithEvents P112 As System.Windows.Forms.PictureBox
    Friend WithEvents P113 As System.Windows.Forms.PictureBox
    Friend WithEvents P114 As System.Windows.Forms.PictureBox
    Friend WithEvents P115 As System.Windows.Forms.PictureBox
    Friend WithEvents P116 As System.Windows.Forms.PictureBox
    Friend WithEvents P117 As System.Windows.Forms.PictureBox
    Friend WithEvents P118 As System.Windows.Forms.PictureBox
    Friend WithEvents P119 As System.Windows.Forms.PictureBox
End Class
