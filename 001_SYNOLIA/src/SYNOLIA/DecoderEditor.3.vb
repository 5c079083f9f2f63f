' Copies an existing decoder entry, with its parameter and bit-parameter rows, into a new entry
' under a fresh GUID, and sets button states and remembered selection when editing starts or is
' cancelled. AddDecoder first selects the source rows through the entries and pages binding
' sources, builds a new row from their Current values, then walks the category and bit-parameter
' sources to copy child rows, and finally exports, reloads and saves. The fields
' _decoderSortIndex, _decoderGuid, _lastFilePath and _editedGuid are shared state, which
' AddDecoder and both edit handlers overwrite from the currently selected rows.
#Region " Imports "

Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text

Imports ComponentFactory.Krypton.Toolkit

Imports System.ComponentModel.Design
Imports System.Security.Permissions

#End Region

Namespace SYNOLIA
Partial Public Class DecoderEditor
    Inherits KryptonForm


#Region " Fields "

#End Region


    ''' <summary>
    ''' Returns False without adding anything when the manufacturer or product cannot be found;
    ''' otherwise adds the copy and returns True. iProductID is matched against the pages source,
    ''' and iNewName becomes the copy's Name.
    ''' </summary>
    Friend Function AddDecoder(ByVal iManufacturerID As Integer, ByVal iProductID As String, ByVal iNewName As String) As Boolean

        Dim dr As DecoderDataSet.DecoderTableRow
        Dim iPosition As Integer
        Dim i As Integer
        Dim pr As DecoderDataSet.ParamTableRow
        Dim iFilter As String
        Dim bitpr As DecoderDataSet.ParamBitTableRow
        Dim j As Integer

        ' Positions the entries source on the row whose property equals iManufacturerID, so that
        ' its Current row is the one read below.
        With GetEntriesBindingSource()
            iPosition = .Find(Me._manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), iManufacturerID)
            If iPosition >= 0 Then
                .Position = iPosition
            Else : Return False
            End If
        End With
        With GetPagesBindingSource()
            ' The filter is saved and removed so Find searches every row of the pages source, not
            ' just the visible ones; it is put back here on failure and near the end on success.
            iFilter = .Filter
            Call .RemoveFilter()
            iPosition = .Find(Me._decoderProperties(StringResources.LookupString(1433147032)), iProductID)
            If iPosition >= 0 Then
                .Position = iPosition
            Else
                .Filter = iFilter
                Return False
            End If
        End With
        '  Sucht Hersteller und wählt ihn aus
        ' Sucht Decoder des Herstellers und wählt anhand des Namens aus

        'PROTOKOLLVARIABLEN zuweisen
        Me._decoderSortIndex = GetEntriesBindingSource().Current(StringResources.LookupString(1433156550))
        ' These remembered values are used further down to reselect the source rows after the new
        ' row has been added.
        Me._manufacturerId = iManufacturerID
        Me._decoderGuid = GetPagesBindingSource().Current(StringResources.LookupString(1433147032))
        Me._lastFilePath = GetPagesBindingSource().Current(StringResources.LookupString(1433156091))

        'Neuen Decoder anhängen
        'GUID anlegen und übergeben
        Me._editedGuid = Guid.NewGuid
        'Decoderdatensätze übergeben
        dr = GetDecoderData().GetParamTable().NewDecoderRow
        ' Most columns are copied from the selected source row, but a copy always gets
        ' FormatMaster and PREDEFINED set to False and RELEVANCE set to 100.
        With GetPagesBindingSource()
            dr.GUID = Me._editedGuid
            dr.Name = iNewName
            dr.ManufacturerID = Me._manufacturerId
            dr.ProductID = Me._lastFilePath
            dr.IsEnabled = .Current(StringResources.LookupString(1433156043))
            dr.IsHidden = .Current(StringResources.LookupString(1433156033))
            dr.DCC = .Current(StringResources.LookupString(1433156055))
            dr.VersionMajor = .Current(StringResources.LookupString(1433143303))
            dr.VersionMinor = .Current(StringResources.LookupString(1433143316))
            dr.PreferredDataFormat = .Current(StringResources.LookupString(1433156013))
            dr.FormatMaster = False
            dr.PROGSX1STD = .Current(StringResources.LookupString(1433156019))
            dr.PROGSX1EXT = .Current(StringResources.LookupString(1433155970))
            dr.PROGSX1PA = .Current(StringResources.LookupString(1433155985))
            dr.PROGSX1DCC = .Current(StringResources.LookupString(1433156193))
            dr.PROGSX2DCC = .Current(StringResources.LookupString(1433156208))
            dr.PROGSX2PA = .Current(StringResources.LookupString(1433156191))
            dr.AD = .Current(StringResources.LookupString(1433156143))
            dr.RELEVANCE = 100
            dr.SUSI = .Current(StringResources.LookupString(1433156134))
            dr.PREDEFINED = False
            GetDecoderData().GetParamTable().Rows.Add(dr)
            ' EndEdit commits any pending edit on the pages source once the new row is in the
            ' table.
            .EndEdit()
        End With

        'SELEKTIEREN, falls Abfragen nötig
        GetEntriesBindingSource().Position = GetEntriesBindingSource().Find(Me._manufacturerPropertyDescriptors(StringResources.LookupString(1433156550)), Me._decoderSortIndex)
        GetPagesBindingSource().Position = GetPagesBindingSource().Find(Me._decoderProperties(StringResources.LookupString(1433147032)), Me._decoderGuid)

        'VARIABLEN vorinitialisieren
        GetCategoryBindingSource().MoveFirst()
        'PARAMETERTABELLE füllen
        For j = 1 To GetCategoryBindingSource().Count
            pr = GetDecoderData().GetParamValueTable().NewParamTableRow
            With GetCategoryBindingSource()
                pr.ParentGUID = Me._editedGuid
                pr.ParamID = .Current(StringResources.LookupString(1433156492))
                pr.ParamType = .Current(StringResources.LookupString(1433156510))
                pr.ParamName = .Current(StringResources.LookupString(1433157017))
                pr.ParamValueMin = .Current(StringResources.LookupString(1433147260))
                pr.ParamValueMax = .Current(StringResources.LookupString(1433147208))
                pr.ParamValueDefault = .Current(StringResources.LookupString(1433147220))
                pr.ParamGroup = .Current(StringResources.LookupString(1433157225))
                pr.ParamReadOnly = .Current(StringResources.LookupString(1433157240))
                pr.ParamCommonName = .Current(StringResources.LookupString(1433157188))
                pr.ParamDisplayType = .Current(StringResources.LookupString(1433157166))
                pr.ParamDescription = .Current(StringResources.LookupString(1433157175))
                GetDecoderData().GetParamValueTable().Rows.Add(pr)
            End With
            'BITPARAMETERTABELLE füllen
            With GetBitParamsBindingSource()
                ' For every category row, all rows the bit-parameter source shows at that moment
                ' are copied. For example, 3 category rows with 4 bit rows each time give 3
                ' parameter rows and 12 bit rows, all carrying the new GUID.
                .MoveFirst()
                For i = 1 To .Count
                    bitpr = GetDecoderData().GetScriptParamTable().NewParamBitRow
                    bitpr.ParentGUID = Me._editedGuid
                    bitpr.ParamID = .Current(StringResources.LookupString(1433156492))
                    bitpr.ParamType = .Current(StringResources.LookupString(1433156510))
                    bitpr.ParamBitNo = .Current(StringResources.LookupString(1433156718))
                    bitpr.ParamBitName = .Current(StringResources.LookupString(1433156733))
                    bitpr.ParamBitDescription = .Current(StringResources.LookupString(1433156682))
                    GetDecoderData().GetScriptParamTable().Rows.Add(bitpr)
                    .MoveNext()
                Next i
            End With
            'nächsten datensatz
            GetCategoryBindingSource().MoveNext()
        Next j

        'AKTUALISIEREN
        GetCategoryBindingSource().CurrencyManager.Refresh()
        GetBitParamsBindingSource().CurrencyManager.Refresh()

        'DEKODERVARIABLEN anpassen, DEKODERVARIABLEN abspeichern
        Call ExportTable(_editedGuid.ToString())
        GetPagesBindingSource().Filter = iFilter
        Call ReloadData()
        Startup.GetDataStore().SaveChanges()

        Return True


    End Function


    ''' <summary>
    ''' Disables add and export and enables close and reset, remembers the current manufacturer and
    ''' decoder selection, and clears _editedGuid.
    ''' </summary>
    Private Sub OnEditStarted(ByVal sender As Object, ByVal e As EventArgs)
        GetAddButton().Enabled = False
        GetExportButton().Enabled = False
        GetCloseButton().Enabled = True
        GetResetButton().Enabled = True
        Me._decoderSortIndex = GetEntriesBindingSource().Current(StringResources.LookupString(1433156550))
        Me._decoderGuid = GetPagesBindingSource().Current(StringResources.LookupString(1433147032))
        Me._lastFilePath = GetPagesBindingSource().Current(StringResources.LookupString(1433156091))
        Me._editedGuid = Nothing
    End Sub


    ''' <summary>
    ''' Sets the same button states and remembered selection as OnEditStarted, except that
    ''' _editedGuid is set to the selected decoder's GUID instead of being cleared.
    ''' </summary>
    Private Sub OnEditCancelled(ByVal sender As Object, ByVal e As EventArgs)
        GetAddButton().Enabled = False
        GetExportButton().Enabled = False
        GetCloseButton().Enabled = True
        GetResetButton().Enabled = True
        Me._decoderSortIndex = GetEntriesBindingSource().Current(StringResources.LookupString(1433156550))
        Me._decoderGuid = GetPagesBindingSource().Current(StringResources.LookupString(1433147032))
        Me._lastFilePath = GetPagesBindingSource().Current(StringResources.LookupString(1433156091))
        Me._editedGuid = Me._decoderGuid
    End Sub


End Class
End Namespace
