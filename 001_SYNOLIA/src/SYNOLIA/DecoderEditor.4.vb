' Copies a decoder, exports its parameter list and keeps the editor's title and buttons in step
' with its binding sources. SaveNewDecoder reads the current entry's key, asks for a product
' number and clones the decoder row shown by the pages source under _editedGuid. If that GUID is
' new, it also clones every category row and the bit rows listed beneath each one.
' ExportDecoderToFile walks the same category source and writes the same eleven fields per row as
' delimited text. The save and export set or walk source positions before reading Current, so
' anything that moves those positions between calls changes what they read.
Imports System.ComponentModel
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Partial Public Class DecoderEditor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub SaveNewDecoder(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The key is read from whatever entry is current before any check. It is compared with
        ' _decoderSortIndex, the value searched for on the same field below.
        Me._manufacturerId = CInt(Me.GetEntriesBindingSource().Current(StringResources.LookupString(1433156550)))
        ' Nothing is saved, and no button changes, when both the GUID and the entry key still
        ' equal the loaded decoder's. A change to either one lets the save go ahead.
        If Not (Me._editedGuid = Me._decoderGuid And Me._manufacturerId = Me._decoderSortIndex) Then
            Me._lastFilePath = KryptonInputBox.Show(StringResources.LookupString(1433160862), StringResources.LookupString(1433161064), Me._lastFilePath)
            ' The input box text becomes the product number only if it is numeric and at most 255.
            ' For example, "12" is saved as ProductID 12, while "300" or "abc" ends the method
            ' with nothing added. CInt rounds a fractional entry, so "12.5" becomes 12.
            If Not Me._lastFilePath = String.Empty AndAlso IsNumeric(Me._lastFilePath) AndAlso CDbl(Me._lastFilePath) <= 255.0 Then
                ' A copy begun with the copy button has no GUID of its own yet (Guid.Empty): it gets a
                ' fresh one here, which its parameter and bit rows below take as their parent.
                If Me._editedGuid = Guid.Empty Then Me._editedGuid = Guid.NewGuid()
                ' The entry source is moved back to the row keyed by _decoderSortIndex before the
                ' pages source is searched for _decoderGuid, so the .Current reads below come from
                ' the source decoder's row.
                Me.GetEntriesBindingSource().Position = Me.GetEntriesBindingSource().Find(Me._manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), Me._decoderSortIndex)
                With Me.GetPagesBindingSource()
                    .Position = .Find(Me._decoderProperties(StringResources.LookupString(1433147032)), Me._decoderGuid)
                    ' Only GUID, ManufacturerID and ProductID take new values. Every other field
                    ' is copied unchanged from the pages source's current row.
                    Dim newDecoder As DecoderDataSet.DecoderTableRow = Me.GetDecoderData().GetParamTable().NewDecoderRow()
                    newDecoder.GUID = Me._editedGuid
                    newDecoder.Name = .Current(StringResources.LookupString(1433155292))
                    newDecoder.ManufacturerID = Me._manufacturerId
                    newDecoder.ProductID = CInt(Me._lastFilePath)
                    newDecoder.IsEnabled = .Current(StringResources.LookupString(1433156043))
                    newDecoder.IsHidden = .Current(StringResources.LookupString(1433156033))
                    newDecoder.DCC = .Current(StringResources.LookupString(1433156055))
                    newDecoder.VersionMajor = .Current(StringResources.LookupString(1433143303))
                    newDecoder.VersionMinor = .Current(StringResources.LookupString(1433143316))
                    newDecoder.PreferredDataFormat = .Current(StringResources.LookupString(1433156013))
                    newDecoder.FormatMaster = .Current(StringResources.LookupString(1433147154))
                    newDecoder.PROGSX1STD = .Current(StringResources.LookupString(1433156019))
                    newDecoder.PROGSX1EXT = .Current(StringResources.LookupString(1433155970))
                    newDecoder.PROGSX1PA = .Current(StringResources.LookupString(1433155985))
                    newDecoder.PROGSX1DCC = .Current(StringResources.LookupString(1433156193))
                    newDecoder.PROGSX2DCC = .Current(StringResources.LookupString(1433156208))
                    newDecoder.PROGSX2PA = .Current(StringResources.LookupString(1433156191))
                    newDecoder.AD = .Current(StringResources.LookupString(1433156143))
                    newDecoder.RELEVANCE = .Current(StringResources.LookupString(1433147391))
                    newDecoder.SUSI = .Current(StringResources.LookupString(1433156134))
                    Me.GetDecoderData().GetParamTable().Rows.Add(newDecoder)
                End With
                ' Commits any pending edit on the decoder source once the new row is in the table.
                Me.GetDecoderBindingSource().EndEdit()
                ' Parameter and bit rows are cloned only under a new GUID. When the GUID is
                ' unchanged, none are added here.
                If Not Me._editedGuid = Me._decoderGuid Then
                    ' Both positions are set again after the row was added, so the category and
                    ' bits sources below list the source decoder's rows.
                    Me.GetEntriesBindingSource().Position = Me.GetEntriesBindingSource().Find(Me._manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), Me._decoderSortIndex)
                    Me.GetPagesBindingSource().Position = Me.GetPagesBindingSource().Find(Me._decoderProperties(StringResources.LookupString(1433147032)), Me._decoderGuid)
                    Me.GetCategoryBindingSource().MoveFirst()
                    ' Counts to the source's Count and calls MoveNext at the end of each pass, so
                    ' every listed category row is visited once, in list order.
                    For i As Integer = 1 To Me.GetCategoryBindingSource().Count
                        Dim paramRow As DecoderDataSet.ParamTableRow = Me.GetDecoderData().GetParamValueTable().NewParamTableRow()
                        With Me.GetCategoryBindingSource()
                            paramRow.ParentGUID = Me._editedGuid
                            ' These are the same eleven keys, in the same order, that
                            ' ExportDecoderToFile writes per line.
                            paramRow.ParamID = .Current(StringResources.LookupString(1433156492))
                            paramRow.ParamType = .Current(StringResources.LookupString(1433156510))
                            paramRow.ParamName = .Current(StringResources.LookupString(1433157017))
                            paramRow.ParamValueMin = .Current(StringResources.LookupString(1433147260))
                            paramRow.ParamValueMax = .Current(StringResources.LookupString(1433147208))
                            paramRow.ParamValueDefault = .Current(StringResources.LookupString(1433147220))
                            paramRow.ParamGroup = .Current(StringResources.LookupString(1433157225))
                            paramRow.ParamReadOnly = .Current(StringResources.LookupString(1433157240))
                            paramRow.ParamCommonName = .Current(StringResources.LookupString(1433157188))
                            paramRow.ParamDisplayType = .Current(StringResources.LookupString(1433157166))
                            paramRow.ParamDescription = .Current(StringResources.LookupString(1433157175))
                            Me.GetDecoderData().GetParamValueTable().Rows.Add(paramRow)
                        End With
                        ' For each category row, the bits source is walked again from its first
                        ' row, copying whatever rows it lists while that category row is current.
                        With Me.GetBitsBindingSource()
                            .MoveFirst()
                            For y As Integer = 1 To .Count
                                Dim bitRow As DecoderDataSet.ParamBitTableRow = Me.GetDecoderData().GetScriptParamTable().NewParamBitRow()
                                bitRow.ParentGUID = Me._editedGuid
                                bitRow.ParamID = .Current(StringResources.LookupString(1433156492))
                                bitRow.ParamType = .Current(StringResources.LookupString(1433156510))
                                bitRow.ParamBitNo = .Current(StringResources.LookupString(1433156718))
                                bitRow.ParamBitName = .Current(StringResources.LookupString(1433156733))
                                bitRow.ParamBitDescription = .Current(StringResources.LookupString(1433156682))
                                Me.GetDecoderData().GetScriptParamTable().Rows.Add(bitRow)
                                .MoveNext()
                            Next
                        End With
                        Me.GetCategoryBindingSource().MoveNext()
                    Next
                    ' Both sources are committed only after every category and bit row has been
                    ' added.
                    Me.GetCategoryBindingSource().EndEdit()
                    Me.GetBitsBindingSource().EndEdit()
                End If
                ' Leaves the buttons in the same state as SetEditButtonsIdle: new and export
                ' enabled, close and reset disabled.
                Me.GetNewButton().Enabled = True
                Me.GetExportButton().Enabled = True
                Me.GetCloseButton().Enabled = False
                Me.GetResetButton().Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handler that restores the idle button state without saving anything.
    ''' </summary>
    Private Sub SetEditButtonsIdle(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.GetNewButton().Enabled = True
        Me.GetExportButton().Enabled = True
        Me.GetCloseButton().Enabled = False
        Me.GetResetButton().Enabled = False
    End Sub

    ''' <summary>
    ''' Builds the title as a resource prefix, the current entry's name, a separator and the current
    ''' page's name. With no pages the title is left as it was, and any failure while reading
    ''' Current falls back to a fixed resource title.
    ''' </summary>
    Private Sub UpdateWindowTitle(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me.GetPagesBindingSource()
            If .Count > 0 Then
                Try
                    Me.Text = StringResources.LookupString(1433161027) & Me.GetEntriesBindingSource().Current(StringResources.LookupString(1433155292)) & StringResources.LookupString(1433161004) & .Current(StringResources.LookupString(1433155292))
                Catch ex As Exception
                    Me.Text = StringResources.LookupString(1433160625)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' The import button is shown only when the current entry's key field equals 0. A failure while
    ''' reading that field is swallowed, leaving visibility unchanged.
    ''' </summary>
    Private Sub UpdateVisibilityAndTitle(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me.GetEntriesBindingSource()
            If .Count > 0 Then
                Try
                    If .Current(StringResources.LookupString(1433156550)) = 0 Then
                        Me.GetImportButton().Visible = True
                    Else
                        Me.GetImportButton().Visible = False
                    End If
                Catch ex As Exception
                End Try
            End If
        End With
        ' Same title logic as UpdateWindowTitle, run after the visibility check.
        With Me.GetPagesBindingSource()
            If .Count > 0 Then
                Try
                    Me.Text = StringResources.LookupString(1433161027) & Me.GetEntriesBindingSource().Current(StringResources.LookupString(1433155292)) & StringResources.LookupString(1433161004) & .Current(StringResources.LookupString(1433155292))
                Catch ex As Exception
                    Me.Text = StringResources.LookupString(1433160625)
                End Try
            End If
        End With
    End Sub

    Private Sub ExportDecoderToFile(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The header line is written once before any parameter row.
        Dim header As String = StringResources.LookupString(1433160994)
        With Me.ExportDialog()
            ' The suggested name is formatted from the current entry and page names. One resource
            ' string is then replaced by another throughout it before the dialog opens.
            .FileName = Replace(String.Format(StringResources.LookupString(1433161095), Me.GetEntriesBindingSource().Current(StringResources.LookupString(1433155292)), Me.GetPagesBindingSource().Current(StringResources.LookupString(1433155292))), StringResources.LookupString(1433161323), StringResources.LookupString(1433161315))
            If Me.ExportDialog().ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim filename As String = Me.ExportDialog().FileName
                ' An existing file is deleted first, and FileMode.Create would also truncate it.
                If File.Exists(filename) Then File.Delete(filename)
                ' The StreamWriter owns the opened FileStream, so closing the writer in Finally
                ' also releases the file, even if a write throws.
                Dim result As TextWriter = New System.IO.StreamWriter(File.Open(filename, FileMode.Create), System.Text.Encoding.UTF8)
                Try
                result.WriteLine(header)
                With Me.GetCategoryBindingSource()
                    .MoveFirst()
                    For i As Integer = 1 To .Count
                        ' Ten fields each end with the same separator and the description comes
                        ' last. Each line therefore has eleven fields and ten separators.
                        Dim line As String = .Current(StringResources.LookupString(1433156492)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433156510)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433157017)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433147260)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433147208)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433147220)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433157225)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433157240)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433157188)) & StringResources.LookupString(1433153540)
                        line &= .Current(StringResources.LookupString(1433157166)) & StringResources.LookupString(1433153540)
                        ' Three different substrings of the description are each replaced by the
                        ' same resource string, so none of them reaches the file.
                        Dim description As String = Replace(CStr(.Current(StringResources.LookupString(1433157175))), StringResources.LookupString(1433153564), StringResources.LookupString(1433160727))
                        description = Replace(description, StringResources.LookupString(1433161339), StringResources.LookupString(1433160727))
                        description = Replace(description, StringResources.LookupString(1433161331), StringResources.LookupString(1433160727))
                        line &= description
                        result.WriteLine(line)
                        .MoveNext()
                    Next
                End With
                ' Flushes the buffered text before Close runs in Finally.
                result.Flush()
                Finally
                result.Close()
                End Try
            End If
        End With
    End Sub
End Class
End Namespace
