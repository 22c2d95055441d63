Module modDataHelpers

    '''''''''''''''''''''''''''
    ' PROPERTY:  MyDataPath
    '   The program's own data folder under the user's application-data folder
    '
    '''''''''''''''''''''''''''
    Public ReadOnly Property MyDataPath() As String
        Get
            Return System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BandTextEditor")
        End Get
    End Property

    '''''''''''''''''''''''''''
    ' FUNCTION:  GetDataSetValue
    '   Gets the value column of the row whose key column holds the key, or the default
    '   where no row holds it
    '
    '''''''''''''''''''''''''''
    Public Function GetDataSetValue(ByVal ds As DataSet, ByVal TableName As String, ByVal KeyColumn As String, _
                                    ByVal KeyValue As String, ByVal ValueColumn As String, ByRef Value As String, _
                                    ByVal DefaultValue As String, Optional ByRef ErrMsg As String = "") As Boolean
        Dim dr As DataRow

        Try
            dr = FindRow(ds, TableName, KeyColumn, KeyValue)

            If dr IsNot Nothing Then
                Value = dr.Item(ValueColumn)
            ElseIf DefaultValue IsNot Nothing Then
                Value = DefaultValue
            Else
                Throw New Exception("No row of table '" & TableName & "' holds '" & KeyValue & "'.")
            End If

            Return True

        Catch ex As Exception
            ErrMsg = "FUNCTION:  GetDataSetValue -- " & ex.Message & vbCrLf
            Return False
        End Try
    End Function

    '''''''''''''''''''''''''''
    ' FUNCTION:  SetDataSetValue
    '   Sets the value column of the row whose key column holds the key, adding the row
    '   where none holds it
    '
    '''''''''''''''''''''''''''
    Public Function SetDataSetValue(ByVal ds As DataSet, ByVal TableName As String, ByVal KeyColumn As String, _
                                    ByVal KeyValue As String, ByVal ValueColumn As String, ByVal Value As String, _
                                    Optional ByRef ErrMsg As String = "") As Boolean
        Dim dr As DataRow

        Try
            dr = FindRow(ds, TableName, KeyColumn, KeyValue)

            If dr Is Nothing Then
                dr = ds.Tables(TableName).NewRow
                dr.Item(KeyColumn) = KeyValue
                ds.Tables(TableName).Rows.Add(dr)
            End If

            dr.Item(ValueColumn) = Value
            Return True

        Catch ex As Exception
            ErrMsg = "FUNCTION:  SetDataSetValue -- " & ex.Message & vbCrLf
            Return False
        End Try
    End Function

    Private Function FindRow(ByVal ds As DataSet, ByVal TableName As String, ByVal KeyColumn As String, ByVal KeyValue As String) As DataRow
        If Not ds.Tables.Contains(TableName) Then Throw New Exception("There is no table '" & TableName & "'.")

        For Each dr As DataRow In ds.Tables(TableName).Rows
            If dr.Item(KeyColumn) = KeyValue Then Return dr
        Next

        Return Nothing
    End Function

    '''''''''''''''''''''''''''
    ' FUNCTION:  SaveXMLdata
    '   Writes the whole DataSet, with its schema, to an XML file
    '
    '''''''''''''''''''''''''''
    Public Function SaveXMLdata(ByVal FileName As String, ByVal ds As DataSet, Optional ByRef ErrMsg As String = "") As Boolean
        Try
            ds.WriteXml(FileName, XmlWriteMode.WriteSchema)
            Return True

        Catch ex As Exception
            ErrMsg = "FUNCTION:  SaveXMLdata -- " & ex.Message & vbCrLf
            Return False
        End Try
    End Function

End Module
