' Makes a Krypton check button act on press and release rather than on click: mouse down flips
' Checked, mouse up settles it by how long the press lasted, and each change is reported to
' handlers added through AddCheckedChanged.
Imports System.Runtime.CompilerServices

Friend NotInheritable Class LatchCheckButton
    Inherits ComponentFactory.Krypton.Toolkit.KryptonCheckButton

    ''' <summary>
    ''' Set at each mouse down; mouse up compares it plus 500 ms to tell a short click from a hold.
    ''' </summary>
    Private lastMouseDown As Date
    Private checkedChangedHandlers As CheckedChangedHandler
    Public Delegate Sub CheckedChangedHandler(ByVal p01 As Boolean)

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddCheckedChanged(ByVal e As CheckedChangedHandler)
        checkedChangedHandlers = CType([Delegate].Combine(checkedChangedHandlers, e), CheckedChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveCheckedChanged(ByVal e As CheckedChangedHandler)
        checkedChangedHandlers = CType([Delegate].Remove(checkedChangedHandlers, e), CheckedChangedHandler)
    End Sub

    Private Sub New_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseDown
        Me.Checked = Not Me.Checked
        ' Copied to a local so a concurrent RemoveCheckedChanged cannot empty the field between
        ' the test and the call.
        Dim handler As CheckedChangedHandler = checkedChangedHandlers
        If handler IsNot Nothing Then handler.Invoke(Me.Checked)
        lastMouseDown = Now
    End Sub

    Private Sub New_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseUp
        Dim handler As CheckedChangedHandler
        If Not Me.Checked Then
            ' Pressed while checked, the down unchecks it; released within 500 ms it is checked
            ' again, released later it stays unchecked.
            If Now < lastMouseDown.AddMilliseconds(500) Then ' This a short click means hold
                Me.Checked = True 'keep it check
                handler = checkedChangedHandlers
                If handler IsNot Nothing Then handler.Invoke(True)
            Else
                Me.Checked = False 'reset
                handler = checkedChangedHandlers
                If handler IsNot Nothing Then handler.Invoke(False)
            End If
        Else
            ' Pressed while unchecked, the button stays checked only while held.
            Me.Checked = False 'reset
            handler = checkedChangedHandlers
            If handler IsNot Nothing Then handler.Invoke(False)
        End If
    End Sub

    ''' <summary>
    ''' Mouse down and up settle Checked; the click that follows them must not flip it once more.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        Dim settled As Boolean = Me.Checked
        MyBase.OnClick(e)
        Me.Checked = settled
    End Sub

End Class
