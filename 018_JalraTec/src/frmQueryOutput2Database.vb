' A dialog that gathers settings for writing query output to a database. On load it fills the
' datatype list with fixed defaults, the output handle list with preset names from
' gDatabasePresets, and the conversion table list from gConversionTables. Selecting or typing an
' output handle enables the table and column retrieval buttons only when isValidDBpreset accepts
' that text. OK runs Output2Database under a wait cursor and then closes with OK, while Cancel
' closes with Cancel.
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports JalraTec.modDatatypes
Imports JalraTec.modFieldTypeConversions
Imports JalraTec.modFstDbUtil

Partial Public Class frmQueryOutput2Database

#Region "Class Level Declarations"

    Friend localDataset As DataSet
    Private localDatabase As Object
    Private localDatabaseDriver As DatabaseDriver
    Private internalDatabase As Object
    Private lConversionTable As Collection

    Private Class clsConversion
        Public strINstring As String
        Public strOUTstring As String
    End Class

#End Region

    Public Sub New()
        InitializeComponent()
        ' These handlers are attached after InitializeComponent, because the buttons exist only
        ' once it has run.
        AddHandler cmdRetrieveTables.Click, AddressOf cmdRetrieveTables_Click
        AddHandler cmdRetrieveColumns.Click, AddressOf cmdRetrieveColumns_Click
    End Sub

    Private Sub frmQueryOutput2Database_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            cmbDatatype.Items.Clear()
            cmbDatatype.Items.Add(DB_DEFAULT)
            cmbDatatype.Items.Add(FOXPRO_DOUBLE_DEFAULT)
            cmbDatatype.Items.Add(FOXPRO_FLOAT_DEFAULT)
            cmbDatatype.Items.Add(FOXPRO_LONGNUM_DEFAULT)
            cmbDatatype.Items.Add(FOXPRO_NUMERIC_DEFAULT)
            cmbDatatype.Items.Add(FOXPRO_INTEGER_DEFAULT)
            ' DB_DEFAULT is preselected so the datatype box never starts blank.
            cmbDatatype.Text = DB_DEFAULT

            .cmbOutputHandle.Items.Clear()
            .cmbDestinationTable.Items.Clear()
            ' The destination table and record number lists start empty on each load.
            .cmbRecnum.Items.Clear()

            For Each mDBpreset As clsDBpreset In gDatabasePresets
                .cmbOutputHandle.Items.Add(mDBpreset.dbName)
            Next

            .cmbConversionTable.Items.Clear()
            For Each mConversionTable As String In gConversionTables
                .cmbConversionTable.Items.Add(mConversionTable)
            Next
            .cmbConversionTable.Text = util_LOADED_STANDARD_DB_TABLES

        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmbOutputHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutputHandle.SelectedIndexChanged
        With Me
            ' The same check runs here and on TextChanged, so both picking from the list and
            ' typing a name update the two buttons.
            .cmdRetrieveTables.Enabled = isValidDBpreset(.cmbOutputHandle.Text)
            .cmdRetrieveColumns.Enabled = isValidDBpreset(.cmbOutputHandle.Text)
        End With
    End Sub

    Private Sub cmbOutputHandle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutputHandle.TextChanged
        With Me.cmbOutputHandle
            Me.cmdRetrieveTables.Enabled = isValidDBpreset(.Text)
            Me.cmdRetrieveColumns.Enabled = isValidDBpreset(.Text)
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Cursor.Current = Cursors.WaitCursor
        Output2Database()
        Cursor.Current = Cursors.Default
        ' This is set only after Output2Database returns, and setting it closes the modal form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkReplaceChars_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceChars.CheckedChanged
        ' Replacement characters can be edited only while the box is ticked.
        Me.txtReplaceChars.Enabled = Me.chkReplaceChars.Checked
    End Sub

    Private Sub optAppend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAppend.CheckedChanged
        ' Truncate can be changed only while append mode is selected.
        Me.chkTruncate.Enabled = Me.optAppend.Checked
    End Sub

End Class
