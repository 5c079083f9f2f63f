' Declares the control and component fields of a partial form class built on the Krypton toolkit's
' KryptonForm. These include buttons, panels, list and combo boxes, check boxes, two background
' workers, a typed data set with three binding sources, sixteen numbered bit check buttons with
' border edges, and a few LED indicators. Every field is Friend WithEvents, so any method in the
' class with a Handles clause on a field receives that control's events. Assigning a new instance
' to such a field moves those handlers to the new instance.
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.IO.Ports
Imports SlimDX
Imports SlimDX.Direct3D9

Imports System.Data.SqlServerCe

Imports Microsoft.Reporting.WinForms

Imports Ionic.Zip
Imports LBSoft.IndustrialCtrls.Leds


Namespace SYNOLIA
Partial Friend NotInheritable Class SignalMonitorForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' A WithEvents field is Nothing until an instance is assigned, and a Handles clause bound to
    ''' it fires only for the instance it currently holds.
    ''' </summary>
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _closeButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _signalGroupBox As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    ''' <summary>
    ''' The read and write workers are separate BackgroundWorker instances, so each raises its own
    ''' DoWork, ProgressChanged and RunWorkerCompleted events. DoWork runs on a thread-pool thread,
    ''' so control updates belong in the progress or completion handlers, which run on the UI thread
    ''' when the worker is started from it.
    ''' </summary>
    Friend WithEvents _extendedReadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _extendedWriteWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Typed data set from the SYNOLIA namespace; the binding sources below each keep their own
    ''' current position, which any control bound to that source follows.
    ''' </summary>
    Friend WithEvents _signalDataSet As SYNOLIA.SignalDataSet
    Friend WithEvents _railwaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _hardwareSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _softSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _signalListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents _switchOffTypeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _requiresHpCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _railwayNamesComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' Cancel and continue buttons come in two pairs, one for the extended write and one for the
    ''' extended read, matching the two separate workers above.
    ''' </summary>
    Friend WithEvents _cancelExtendedWriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _continueExtendedWriteButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _removeSignalButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _addSignalButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _extendedSignalTypeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _versionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cancelExtendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _versionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _continueExtendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _testButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _signalTypesEditButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _extendedReadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _extendedProgButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' The bit button panel is declared before a lower and an upper sub-panel; the check buttons
    ''' that follow are grouped after each sub-panel in declaration order.
    ''' </summary>
    Friend WithEvents _bitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _lowerBitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Sixteen check buttons numbered 1 to 16 are declared from 16 down to 9 after the lower panel
    ''' and from 8 down to 1 after the upper one. A KryptonCheckButton keeps a Checked state, so
    ''' each button holds one on or off value.
    ''' </summary>
    Friend WithEvents _bitCheckButton16 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    ''' <summary>
    ''' Border edges are numbered 1 to 14 on their own, so edge n does not match button n; for
    ''' example, edge 8 follows button 16 and edge 4 follows button 7.
    ''' </summary>
    Friend WithEvents _bitBorderEdge8 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton15 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge9 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton14 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge10 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton13 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge11 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton12 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge12 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton11 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge13 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton10 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge14 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton9 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _upperBitButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _bitCheckButton8 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge7 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton7 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton6 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton5 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton4 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _bitBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents _bitCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents _label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' The LED fields are numbered 3, 16, 10, 11, 12 and 13, not a continuous run, so a lookup by
    ''' number can only reach these six.
    ''' </summary>
    Friend WithEvents _led3 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents _led16 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents _led10 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents _led11 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents _led12 As LBSoft.IndustrialCtrls.Leds.LBLed
    Friend WithEvents _led13 As LBSoft.IndustrialCtrls.Leds.LBLed
End Class


End Namespace
