Partial Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents LinkLabel7 As LinkLabel
    Friend WithEvents Label17 As Label
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Step10 As Panel
    Friend WithEvents LinkLabel9 As LinkLabel
    Friend WithEvents LinkLabel8 As LinkLabel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents LinkLabel10 As LinkLabel
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents Timer2 As Timer
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Step11 As Panel
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents LinkLabel11 As LinkLabel
    Friend WithEvents fontPanel As Panel
    Friend WithEvents closeButton As PictureBox
    Friend WithEvents LinkLabel12 As LinkLabel
    Friend WithEvents confirm As Label
    Friend WithEvents confirm2 As Label
    Friend WithEvents confirm3 As Label
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents Label23 As Label
End Class
