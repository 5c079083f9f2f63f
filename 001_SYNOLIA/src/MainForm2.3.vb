' Holds the form's controls as private fields of a Krypton form; declaring them WithEvents lets
' methods of this class handle their events through Handles clauses, and each field stays Nothing
' until something assigns it.
Partial Friend NotInheritable Class MainForm2
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Private WithEvents SplitContainer As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents PrimaryPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents NavigatorTabControl As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
    Private WithEvents FirstTabPage As System.Windows.Forms.TabPage
    Private WithEvents SecondTabPage As System.Windows.Forms.TabPage
    Private WithEvents outlookBar As AC.ExtendedRenderer.Navigator.OutlookBar
    Private WithEvents HeaderMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents HeaderGroupMain As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents SecondNavigatorTabControl As AC.ExtendedRenderer.Navigator.KryptonEmptyTabControl
    Private WithEvents ThirdTabPage As System.Windows.Forms.TabPage
    Private WithEvents FourthTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Shadows hides the inherited Form.MainMenuStrip property inside this class, so code here that
    ''' names MainMenuStrip reaches this field, and assigning the field does not set the base
    ''' property.
    ''' </summary>
    Private Shadows WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ClickMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents buttonSpecAny As ComponentFactory.Krypton.Toolkit.ButtonSpecAny

End Class
