' Keeps shared data for a band text editor: module-wide data sets, views and tables, and setup
' parameters stored as name/value rows in the "Setup" table of dsSetup. It also builds a fresh
' setup file and inserts and deletes frequency bands. The setup properties go through
' SetupDataParameter, which reports helper failures in a message box. InsertRow separates
' neighbouring bands by 0.000001, and DeleteRow tests for that gap. Option Compare Text makes
' string comparisons case-insensitive.
Option Compare Text

Module modBandTextEditor
    ''' <summary>
    ''' SetupDataParameter passes this set to the lookup helpers every time a setup property is read
    ''' or written.
    ''' </summary>
    Friend dsSetup As System.Data.DataSet
    Friend strSetupFile As String = ""

    '''''''''''''''''''''''''''''
    ' GLOBAL DATA DECLARATIONS
    '''''''''''''''''''''''''''''
    Friend dvDefault As New DataView
    Friend dvBandText As New DataView
    Friend strDefaultFile As String
    Friend dsBandText As New DataSet
    Friend dtDefault As New DataTable
    Friend dtBandText As New DataTable
    Friend dtOriginal As New DataTable


    '''''''''''''''''''''''''''''
    ' SETUP DATA PARAMETERS
    '''''''''''''''''''''''''''''

    Public Property ActiveDatabase() As String
        Get
            Return SetupDataParameter("ActiveDatabase", "")
        End Get
        Set(ByVal value As String)
            SetupDataParameter("ActiveDatabase") = value
        End Set
    End Property

    Public Property WindowPosition() As Point
        Get
            ' A failed read returns "***ERROR***", which has no digits and no comma and so parses
            ' to 0,0, the same as the default.
            Return StringToPoint(SetupDataParameter("WindowPosition", "0,0"))
        End Get
        Set(ByVal value As Point)
            SetupDataParameter("WindowPosition") = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Reads or writes ParameterValue in the "Setup" row whose ParameterName matches. Failures
    ''' never throw to the caller: the getter shows a message and returns "***ERROR***", and the
    ''' setter only shows a message.
    ''' </summary>
    Private Property SetupDataParameter(ByVal strParameter As String, Optional ByVal strDefault As String = Nothing) As String
        Get
            Dim ErrMsg As String = ""
            Dim strValue As String = ""

            If GetDataSetValue(dsSetup, "Setup", "ParameterName", strParameter, "ParameterValue", strValue, strDefault, ErrMsg) Then
                Return strValue
            Else
                MsgBox("Error getting '" & strParameter & "' value!" & vbCrLf & vbCrLf & ErrMsg, MsgBoxStyle.Exclamation, "ERROR SETTING SETUP PARAMETER!")
                Return "***ERROR***"
            End If
        End Get
        Set(ByVal value As String)
            Dim ErrMsg As String = ""

            If Not SetDataSetValue(dsSetup, "Setup", "ParameterName", strParameter, "ParameterValue", value, ErrMsg) Then
                MsgBox("Error setting '" & strParameter & "' value!" & vbCrLf & vbCrLf & ErrMsg, MsgBoxStyle.Exclamation, "ERROR SETTING SETUP PARAMETER!")
            End If
        End Set
    End Property

    '''''''''''''''''''''''''''
    ' FUNCTION:  CreateSetupFile
    '   Creates and saves the setup file
    '
    '''''''''''''''''''''''''''
    Public Function CreateSetupFile(ByVal strFileName As String, Optional ByRef ErrMsg As String = "") As Boolean
        Dim dc As System.Data.DataColumn
        Dim dsFile As System.Data.DataSet
        Dim dt As System.Data.DataTable

        ' Seeds the two parameters that the properties above use with the same defaults the
        ' getters pass, then returns the result of SaveXMLdata. Any exception becomes False, with
        ' ErrMsg prefixed by the function name.
        Try
            dt = New System.Data.DataTable("Setup")
            dc = New DataColumn("ParameterName", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("ParameterValue", Type.GetType("System.String"))
            dt.Columns.Add(dc)

            dt.Rows.Add(New Object() {"ActiveDatabase", ""})
            dt.Rows.Add(New Object() {"WindowPosition", "0,0"})

            dsFile = New System.Data.DataSet
            dsFile.DataSetName = "BandTextEditor_Setup_Data"
            dsFile.Tables.Add(dt)
            dsFile.AcceptChanges()

            ' Creates MyDataPath if it is absent, before the save is attempted.
            If Not My.Computer.FileSystem.DirectoryExists(MyDataPath) Then
                My.Computer.FileSystem.CreateDirectory(MyDataPath)
            End If

            Return SaveXMLdata(strFileName, dsFile, ErrMsg)

        Catch ex As Exception
            ErrMsg = "FUNCTION:  CreateSetupFile -- " & ex.Message & vbCrLf
            Return False
        End Try
    End Function

    '''''''''''''''''''''''''''''
    ' FUNCTION: InsertRow
    '   Inserts a new row to the Band Text table
    '''''''''''''''''''''''''''''
    Public Function InsertRow(ByVal f0 As Double, ByVal f1 As Double, ByVal strName As String, _
                              ByVal boolTX As Boolean, ByRef dt As DataTable, Optional ByRef ErrMsg As String = "") As Boolean
        Dim dvInsert As DataView
        Dim dtBottom As DataTable
        Dim iCtr As Integer
        Dim dtTop As DataTable
        Dim drNew As DataRow

        ' Rebuilds dt as the rows starting below f0, then the new band, then the rows ending above
        ' f1. Rows lying wholly inside f0..f1 match neither filter and are dropped. A row spanning
        ' the band lands in both parts and is split: inserting 7.1-7.15 into 7.0-7.3 gives
        ' 7.0-7.099999, 7.1-7.15 and 7.150001-7.3.
        Try
            dvInsert = New DataView(dt)
            ' With the rows sorted by Low, the last bottom row and the first top row are the
            ' neighbours nearest the new band, which the trims below rely on.
            dvInsert.Sort = "Low ASC"

            dtBottom = dt.Clone

            'Store the bottom band edges in a separate table
            dvInsert.RowFilter = "Low < " & Str(f0)
            If dvInsert.Count > 0 Then
                For iCtr = 0 To dvInsert.Count - 1
                    dtBottom.ImportRow(dvInsert.Item(iCtr).Row)
                Next
            End If

            dtTop = dt.Clone

            'Store the top band edges in a separate table
            dvInsert.RowFilter = "High > " & Str(f1)
            If dvInsert.Count > 0 Then
                For iCtr = 0 To dvInsert.Count - 1
                    dtTop.ImportRow(dvInsert.Item(iCtr).Row)
                Next
            End If

            'Check the bottom band edge to see if the existing frequencies
            'overlap the new band.  Adjust them for the new band.
            If dtBottom.Rows.Count > 0 AndAlso dtBottom.Rows(dtBottom.Rows.Count - 1).Item("High") >= f0 Then
                ' Ends the overlapping neighbour 0.000001 below f0, which is the exact gap
                ' DeleteRow looks for.
                dtBottom.Rows(dtBottom.Rows.Count - 1).Item("High") = f0 - 0.000001
                dtBottom.AcceptChanges()
            End If

            'Check the top band edge to see if the existing frequencies
            'overlap the new band.  Adjust them for the new band.
            If dtTop.Rows.Count > 0 AndAlso dtTop.Rows(0).Item("Low") <= f1 Then
                dtTop.Rows(0).Item("Low") = f1 + 0.000001
                dtTop.AcceptChanges()
            End If

            'Create the new band and add it to the table
            drNew = dt.NewRow
            ' ItemArray fills by position, so dt's first four columns must be Low, High, Name and
            ' the boolTX value, in that order.
            drNew.ItemArray = New Object() {f0, f1, strName, boolTX}

            ' Clearing dt and re-adding the parts places the bottom rows, the new band and then
            ' the top rows, each part in Low order.
            dt.Rows.Clear()
            dt.AcceptChanges()

            If dtBottom.Rows.Count > 0 Then dt.Merge(dtBottom)
            dt.Rows.Add(drNew)
            If dtTop.Rows.Count > 0 Then dt.Merge(dtTop)
            dt.AcceptChanges()

            Return True

        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try
    End Function

    '''''''''''''''''''''''''''''
    ' FUNCTION:  DeleteRow
    '   Performs a deletion of a frequency range
    '
    '''''''''''''''''''''''''''''
    Public Function DeleteRow(ByVal RowNr As Integer, _
                              ByRef dt As DataTable, _
                              Optional ByRef ErrMsg As String = "") As Boolean
        Dim boolJoin As Boolean

        ' RowNr indexes dt.Rows directly, so the rows are assumed to be in ascending order, as
        ' InsertRow leaves them. The freed range goes to both neighbours if they share a Name,
        ' else to an adjacent lower row, else to an adjacent upper row; otherwise it becomes a
        ' gap. An out-of-range RowNr throws and yields False.
        Try

            'Check for deletion from a "middle" row, i.e., not a band-edge row
            boolJoin = RowNr > 0 AndAlso RowNr < dt.Rows.Count - 1 AndAlso dt.Rows(RowNr - 1).Item("Name") = dt.Rows(RowNr + 1).Item("Name")

            If boolJoin Then
                dt.Rows(RowNr - 1).Item("High") = dt.Rows(RowNr + 1).Item("High")
                ' Removing RowNr+1 first keeps index RowNr on the row that is deleted below.
                dt.Rows.RemoveAt(RowNr + 1)
            Else

                'Check the upper edge
                boolJoin = RowNr > 0 AndAlso dt.Rows(RowNr - 1).Item("High") = (dt.Rows(RowNr).Item("Low") - 0.000001)
                If boolJoin Then
                    dt.Rows(RowNr - 1).Item("High") = dt.Rows(RowNr).Item("High")
                Else
                    'Check the lower edge
                    boolJoin = RowNr < dt.Rows.Count - 1 AndAlso dt.Rows(RowNr + 1).Item("Low") = (dt.Rows(RowNr).Item("High") + 0.000001)
                    If boolJoin Then
                        dt.Rows(RowNr + 1).Item("Low") = dt.Rows(RowNr).Item("Low")
                    End If
                End If
            End If

            dt.Rows.RemoveAt(RowNr)
            dt.AcceptChanges()

            Return True

        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    Public Function StringToPoint(ByVal strPoint As String) As Point
        Dim arrStr() As String
        Dim strToken As String = strPoint

        ' Accepts both "10,20" and the Point.ToString form "{X=10,Y=20}", which both reduce to
        ' "10,20". A string without a comma, such as the getter's error text, leaves Y at 0.
        strToken = Replace(strToken, "(", "", , , CompareMethod.Text)
        strToken = Replace(strToken, ")", "", , , CompareMethod.Text)
        strToken = Replace(strToken, "{", "", , , CompareMethod.Text)
        strToken = Replace(strToken, "}", "", , , CompareMethod.Text)
        strToken = Replace(strToken, "X", "", , , CompareMethod.Text)
        strToken = Replace(strToken, "Y", "", , , CompareMethod.Text)
        strToken = Replace(strToken, "=", "", , , CompareMethod.Text)

        arrStr = Split(strToken, ",", , CompareMethod.Text)

        ' Val reads a leading number and ignores the rest, so non-numeric text gives 0; CType
        ' rounds any fraction to the nearest integer.
        StringToPoint.X = CType(Val(arrStr(0)), Integer)
        If UBound(arrStr) > 0 Then StringToPoint.Y = CType(Val(arrStr(1)), Integer)
    End Function

End Module
