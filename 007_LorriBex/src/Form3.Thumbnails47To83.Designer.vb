Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents P47 As System.Windows.Forms.PictureBox
    Friend WithEvents P48 As System.Windows.Forms.PictureBox
    Friend WithEvents P49 As System.Windows.Forms.PictureBox
    Friend WithEvents P50 As System.Windows.Forms.PictureBox
    Friend WithEvents P51 As System.Windows.Forms.PictureBox
    Friend WithEvents P52 As System.Windows.Forms.PictureBox
    Friend WithEvents P53 As System.Windows.Forms.PictureBox
    Friend WithEvents P54 As System.Windows.Forms.PictureBox
    Friend WithEvents P55 As System.Windows.Forms.PictureBox
    Friend WithEvents P56 As System.Windows.Forms.PictureBox
    Friend WithEvents P57 As System.Windows.Forms.PictureBox
    Friend WithEvents P58 As System.Windows.Forms.PictureBox
    Friend WithEvents P59 As System.Windows.Forms.PictureBox
    Friend WithEvents P60 As System.Windows.Forms.PictureBox
    Friend WithEvents P61 As System.Windows.Forms.PictureBox
    Friend WithEvents P62 As System.Windows.Forms.PictureBox
    Friend WithEvents P63 As System.Windows.Forms.PictureBox
    Friend WithEvents P64 As System.Windows.Forms.PictureBox
    Friend WithEvents P65 As System.Windows.Forms.PictureBox
    Friend WithEvents P66 As System.Windows.Forms.PictureBox
    Friend WithEvents P67 As System.Windows.Forms.PictureBox
    Friend WithEvents P68 As System.Windows.Forms.PictureBox
    Friend WithEvents P69 As System.Windows.Forms.PictureBox
    Friend WithEvents P70 As System.Windows.Forms.PictureBox
    Friend WithEvents P71 As System.Windows.Forms.PictureBox
    Friend WithEvents P72 As System.Windows.Forms.PictureBox
    Friend WithEvents P73 As System.Windows.Forms.PictureBox
    Friend WithEvents P74 As System.Windows.Forms.PictureBox
    Friend WithEvents P75 As System.Windows.Forms.PictureBox
    Friend WithEvents P76 As System.Windows.Forms.PictureBox
    Friend WithEvents P77 As System.Windows.Forms.PictureBox
    Friend WithEvents P78 As System.Windows.Forms.PictureBox
    Friend WithEvents P79 As System.Windows.Forms.PictureBox
    Friend WithEvents P80 As System.Windows.Forms.PictureBox
    Friend WithEvents P81 As System.Windows.Forms.PictureBox
    Friend WithEvents P82 As System.Windows.Forms.PictureBox
    Friend WithEvents P83 As System.Windows.Forms.PictureBox
End Class
