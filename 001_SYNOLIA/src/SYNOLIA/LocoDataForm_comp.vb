Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
#Region "'has components' variables"
#Region "kryptonLabel15 (KryptonLabel)"
#End Region
#Region "kryptonLabel14 (KryptonLabel)"
#End Region
#Region "kryptonLabel13 (KryptonLabel)"
#End Region
#Region "kryptonLabel12 (KryptonLabel)"
#End Region
#Region "locoIconPictureBox2 (PictureBox)"
#End Region
#Region "kryptonUltraComboBox16 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox15 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox14 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox13 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox12 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox11 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox10 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox9 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox8 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox7 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox6 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox5 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox4 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox3 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox2 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox1 (ListItemComboBox)"
#End Region
#Region "kryptonUltraComboBox17 (ListItemComboBox)"
#End Region
#Region "kryptonLabel29 (KryptonLabel)"
#End Region
#Region "fSymbolsDataSet (DataSet)"
#End Region
#Region "filesBindingSource (BindingSource)"
#End Region
#Region "filesTableAdapter (BlockState)"
#End Region
#Region "filesTableAdapterManager (BindingHelper)"
    ''' <summary>
    ''' Declared WithEvents, so any method in this partial class that names this field in a Handles
    ''' clause is attached to whatever instance the field currently holds. Assigning a new instance
    ''' moves those handlers to it, and setting the field to Nothing detaches them. Because the
    ''' field is Friend, other code in the same assembly can also read or replace it, and replacing
    ''' it rewires those handlers the same way.
    ''' </summary>
    Friend WithEvents filesTableAdapterManager As BindingHelper
#End Region
#Region "dbIconButton (KryptonButton)"
#End Region
#Region "dbIconRadioButton (KryptonRadioButton)"
#End Region
#Region "noSymbolRadioButton (KryptonRadioButton)"
#End Region
#Region "kryptonComboBox1 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox23 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox22 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox21 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox20 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox19 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox18 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox17 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox16 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox15 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox14 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox13 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox12 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox5 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox4 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox3 (KryptonComboBox)"
#End Region
#Region "kryptonComboBox2 (KryptonComboBox)"
#End Region
#Region "locoUserFilesBindingSource (BindingSource)"
#End Region
#Region "locoUserFilesTableAdapter (LocoUserFilesTableAdapter)"
#End Region
#Region "openFileButton (KryptonButton)"
#End Region
#Region "openFileDialog1 (OpenFileDialog)"
#End Region
#Region "tabPagePictures (TabPage)"
#End Region
#Region "kryptonPanel3 (KryptonPanel)"
#End Region
#Region "tabPageDocuments (TabPage)"
#End Region
#Region "kryptonPanel6 (KryptonPanel)"
#End Region
#Region "previewHost (PreviewHost)"
#End Region
#Region "previewPictureBox (PictureBox)"
#End Region
#Region "previewBrowser (WebBrowser)"
#End Region
#Region "kryptonSplitContainer1 (KryptonSplitContainer)"
#End Region
#Region "kryptonPanel7 (KryptonPanel)"
#End Region
#Region "printButton (KryptonButton)"
#End Region
#Region "printDialog1 (PrintDialog)"
#End Region
#Region "scanButton (KryptonButton)"
#End Region
#Region "saveFileDialog1 (SaveFileDialog)"
#End Region
#Region "r18KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "r17KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "r16KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "r15KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "r14KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "r13KryptonCheckBox (KryptonCheckBox)"
#End Region
#Region "zaddr2KryptonNumericUpDown (KryptonNumericUpDown)"
#End Region
#Region "zaddr1KryptonNumericUpDown (KryptonNumericUpDown)"
#End Region
#Region "flowLayoutPanel2 (FlowLayoutPanel)"
#End Region
#Region "flowLayoutPanel1 (FlowLayoutPanel)"
#End Region
#Region "kryptonCheckBox1 (KryptonCheckBox)"
#End Region
#Region "kryptonGroup6 (KryptonGroup)"
#End Region
#End Region
End Class
End Namespace
