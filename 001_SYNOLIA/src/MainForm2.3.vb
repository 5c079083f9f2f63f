Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Every field is WithEvents, so a method in this class can subscribe to a field's events with
    ''' a Handles clause. Assigning a new object to the field moves those handlers from the old
    ''' object to the new one. While a field is Nothing, its Handles methods receive no events.
    ''' </summary>
    Private WithEvents toolStripContainer As System.Windows.Forms.ToolStripContainer
    Private WithEvents kryptonSplitContainerMain As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents kryptonPanelMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents mainTabControl As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
    Private WithEvents tabPage1a As System.Windows.Forms.TabPage
    Private WithEvents tabPage2a As System.Windows.Forms.TabPage
    Private WithEvents outlookBar As AC.ExtendedRenderer.Navigator.OutlookBar
    Private WithEvents headerCollapser As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents headerGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents secondTabControl As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
    Private WithEvents tabPage1b As System.Windows.Forms.TabPage
    Private WithEvents tabPage2b As System.Windows.Forms.TabPage
    Private WithEvents menuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents closeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents buttonSpecAny As ComponentFactory.Krypton.Toolkit.ButtonSpecAny

End Class
