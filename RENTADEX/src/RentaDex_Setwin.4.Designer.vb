Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Valore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents bt1 As System.Windows.Forms.TextBox
    Friend WithEvents bt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents load_frame As System.Windows.Forms.GroupBox
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents LBKA As System.Windows.Forms.Label
    Friend WithEvents LBKB As System.Windows.Forms.Label
    Friend WithEvents psirpm_box As System.Windows.Forms.GroupBox
    Friend WithEvents psirpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents irpmen As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents MatrixIntModerator As System.Windows.Forms.GroupBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents ButtonSubmitPWMatrint As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonRES As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
