Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents P9 As System.Windows.Forms.PictureBox
    Friend WithEvents P10 As System.Windows.Forms.PictureBox
    Friend WithEvents P11 As System.Windows.Forms.PictureBox
    Friend WithEvents P12 As System.Windows.Forms.PictureBox
    Friend WithEvents P13 As System.Windows.Forms.PictureBox
    Friend WithEvents P14 As System.Windows.Forms.PictureBox
    Friend WithEvents P15 As System.Windows.Forms.PictureBox
    Friend WithEvents P16 As System.Windows.Forms.PictureBox
    Friend WithEvents P17 As System.Windows.Forms.PictureBox
    Friend WithEvents P18 As System.Windows.Forms.PictureBox
    Friend WithEvents P19 As System.Windows.Forms.PictureBox
    Friend WithEvents P21 As System.Windows.Forms.PictureBox
    Friend WithEvents P22 As System.Windows.Forms.PictureBox
    Friend WithEvents P23 As System.Windows.Forms.PictureBox
    Friend WithEvents P24 As System.Windows.Forms.PictureBox
    Friend WithEvents P25 As System.Windows.Forms.PictureBox
    Friend WithEvents P26 As System.Windows.Forms.PictureBox
    Friend WithEvents P27 As System.Windows.Forms.PictureBox
    Friend WithEvents P28 As System.Windows.Forms.PictureBox
    Friend WithEvents P29 As System.Windows.Forms.PictureBox
    Friend WithEvents P30 As System.Windows.Forms.PictureBox
    Friend WithEvents P31 As System.Windows.Forms.PictureBox
    Friend WithEvents P32 As System.Windows.Forms.PictureBox
    Friend WithEvents P33 As System.Windows.Forms.PictureBox
    Friend WithEvents P34 As System.Windows.Forms.PictureBox
    Friend WithEvents P35 As System.Windows.Forms.PictureBox
    Friend WithEvents P36 As System.Windows.Forms.PictureBox
    Friend WithEvents P37 As System.Windows.Forms.PictureBox
    Friend WithEvents P38 As System.Windows.Forms.PictureBox
    Friend WithEvents P39 As System.Windows.Forms.PictureBox
    Friend WithEvents P40 As System.Windows.Forms.PictureBox
    Friend WithEvents P41 As System.Windows.Forms.PictureBox
    Friend WithEvents P42 As System.Windows.Forms.PictureBox
    Friend WithEvents P43 As System.Windows.Forms.PictureBox
    Friend WithEvents P44 As System.Windows.Forms.PictureBox
    Friend WithEvents P45 As System.Windows.Forms.PictureBox
    Friend WithEvents P46 As System.Windows.Forms.PictureBox
End Class
