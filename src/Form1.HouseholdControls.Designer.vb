Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Designer generated code"

    Friend WithEvents ComboIn0 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboIn1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboOut1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboOut0 As System.Windows.Forms.ComboBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BtnInGAS As System.Windows.Forms.Button
    Friend WithEvents ScrPrtBtn As System.Windows.Forms.Button
    Friend WithEvents Label_CO2_HOME As System.Windows.Forms.Label
    Friend WithEvents LabelIn_8 As System.Windows.Forms.Label
    Friend WithEvents LabelOut_8 As System.Windows.Forms.Label
    Friend WithEvents Picture_CO2_HOME1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_CO2_HOME2 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_CO2_HOME3 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_CO2_HOME4 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_CO2_HOME5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureIn_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureOut_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureIn_2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureIn_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureIn_4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureIn_5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureOut_2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureOut_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureOut_4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureOut_5 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
#End Region
End Class
