' Declares the controls, dialogs and data components of a Krypton-styled form, plus a few private
' values kept between calls. Every control field is Friend WithEvents, so a method with a matching
' Handles clause is attached to a control's events when the field is assigned and detached when
' the field is replaced or set to Nothing. Binding sources, table adapters and a data set sit
' beside the visible controls so that input controls can be tied to data rows. Each field starts
' at its type default, Nothing for objects, until it is assigned.
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels, like every other control here, are WithEvents fields, so reassigning one moves any
    ''' Handles-bound handlers to the new instance rather than leaving them on the old one.
    ''' </summary>
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LocoIconPictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Seventeen ListItemComboBox fields, numbered 1 to 17, are declared here with number 17 placed
    ''' last, so the declaration order does not follow the numbering; code that walks them by name
    ''' must not assume a sequence.
    ''' </summary>
    Friend WithEvents KryptonUltraComboBox16 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox15 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox14 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox13 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox12 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox11 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox10 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox9 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox8 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox7 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox6 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox5 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox4 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox3 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox2 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox1 As ListItemComboBox
    Friend WithEvents KryptonUltraComboBox17 As ListItemComboBox
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' FSymbolsDataSet holds rows in memory, and a BindingSource tracks a current position in its
    ''' list and raises change notifications, so moving that position refreshes every control bound
    ''' through it.
    ''' </summary>
    Friend WithEvents FSymbolsDataSet As FSymbolsDataSet
    Friend WithEvents FilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FilesTableAdapter As BlockState
    Friend WithEvents TableAdapterManager1 As BindingHelper
    ''' <summary>
    ''' DBIconButton and the two radio buttons below are separate controls; any link between the
    ''' button and the radio choice has to be kept by event handlers.
    ''' </summary>
    Friend WithEvents DBIconButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DBIconRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents NoSymbolRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    ''' <summary>
    ''' The KryptonComboBox fields are numbered 1 to 5 and 12 to 23, seventeen in all, and are a
    ''' different type from the ListItemComboBox group above, so code written for one group cannot
    ''' take the other without conversion.
    ''' </summary>
    Friend WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox23 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox22 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox21 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox20 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox19 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox18 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox17 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox16 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox15 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox14 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox13 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox12 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' LocoUserFilesBindingSource and its table adapter form a second binding path, separate from
    ''' FilesBindingSource, with its own current position.
    ''' </summary>
    Friend WithEvents LocoUserFilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LocoUserFilesTableAdapter As LocoUserFilesTableAdapter
    Friend WithEvents OpenFileButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' A dialog's FileName is meaningful only after ShowDialog returns DialogResult.OK; on Cancel
    ''' it keeps whatever value it held before.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPagePictures As System.Windows.Forms.TabPage
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents TabPageDocuments As System.Windows.Forms.TabPage
    Friend WithEvents KryptonPanel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Four preview controls of different kinds are declared, PreviewHost, a picture box, a web
    ''' browser and a text box, so each kind of content can be shown in a control suited to it.
    ''' </summary>
    Friend WithEvents PreviewHost As PreviewHost
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PreviewBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonPanel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PrintButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' PrintDialog1 only collects printer settings; printing itself is left to whatever code reads
    ''' the chosen settings after ShowDialog.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ScanButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Six check boxes, R13 to R18, declared in descending order.
    ''' </summary>
    Friend WithEvents R18KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents R17KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents R16KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents R15KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents R14KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents R13KryptonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' KryptonNumericUpDown values are Decimal, so placing one in an Integer or Byte needs an
    ''' explicit conversion, which throws OverflowException when the value lies outside the target's
    ''' range, for example 300 into a Byte.
    ''' </summary>
    Friend WithEvents ZADDR2KryptonNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents ZADDR1KryptonNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents KryptonCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroup6 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PreviewTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DeletePictureButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SavePictureButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveIconButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Two dedicated save dialogs, one for icons and one for pictures, each keep their own last
    ''' FileName and filter separately from SaveFileDialog1.
    ''' </summary>
    Friend WithEvents SaveIconFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SavePictureFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonRemainCharLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' These private fields are not WithEvents, so no Handles clause can bind to them; _iconIndex
    ''' starts at 0 and _decoderKind at 0, and a Byte only holds 0 to 255.
    ''' </summary>
    Private _iconIndex As Integer
    Private _decoderKind As Byte
    ''' <summary>
    ''' Four PropertyDescriptorCollection fields stay Nothing until assigned, and looking up a name
    ''' that is not in a collection returns Nothing rather than throwing, so each lookup result
    ''' needs checking.
    ''' </summary>
    Private _locoItemProperties As ComponentModel.PropertyDescriptorCollection
    Private KeyProperties As ComponentModel.PropertyDescriptorCollection
    Private _iconItemProperties As ComponentModel.PropertyDescriptorCollection
    Private _itemProperties As ComponentModel.PropertyDescriptorCollection
    ''' <summary>
    ''' ImageSource, ImageFilePath and _pictureFileName start as Nothing, not an empty string, so a
    ''' test that must treat both alike should use String.IsNullOrEmpty.
    ''' </summary>
    Private ImageSource As String
    Private ImageFilePath As String
    Private _pictureFileName As String

    'Windows API Declaration for changing print driver (spooler)
'    Private Declare Function SetDefaultPrinter Lib "Winspool.drv" (ByVal p0 As String) As Boolean

End Class
End Namespace
