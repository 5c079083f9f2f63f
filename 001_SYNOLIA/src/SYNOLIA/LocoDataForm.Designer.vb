Namespace SYNOLIA
Partial Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents kryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents kryptonTabControl1 As AC.ExtendedRenderer.Navigator.KryptonTabControl
    Friend WithEvents tabPageCommon As System.Windows.Forms.TabPage
    Friend WithEvents tabPageSettings As System.Windows.Forms.TabPage
    Friend WithEvents kryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kryptonLabel3 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel2 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel1 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents kryptonGroup2 As Global.ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents vsx8KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents zaddr1KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents zaddr2KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents belrebex1KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx2KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx3KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx4KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx5KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx6KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents vsx7KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents kryptonLabel11 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents sxaddrKryptonNumericUpDown As Global.ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents kryptonLabel4 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonGroup4 As Global.ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents r12KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r11KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r10KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r9KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r8KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r7KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents kryptonLabel5 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonGroup3 As Global.ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents accelerationKryptonNumericUpDown As Global.ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents decelerationKryptonNumericUpDown As Global.ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents kryptonLabel10 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel9 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel6 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents r6KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r5KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r4KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r3KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents r2KryptonCheckBox As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents locoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents loadPictureButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents getDecoderBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents tabPageData As System.Windows.Forms.TabPage
    Friend WithEvents kryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kryptonLabel37 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonComboBox7 As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents kryptonTextBox3 As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents kryptonTextBox2 As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents kryptonLabel36 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel35 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel34 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel33 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel32 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel31 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel30 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kryptonLabel38 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents deleteFileButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents saveFileButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents loadFileButton As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents documentListBox As Global.ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents kryptonTextBox6 As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
End Namespace
