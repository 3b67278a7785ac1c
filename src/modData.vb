Option Compare Text
Option Strict On
Option Explicit On
Option Infer Off

Module modData

    ''' <summary>
    ''' Adds an Int32 column whose Caption and ColumnName are both Name. Errors such as a duplicate
    ''' column name are caught: the method returns False and puts the message in ErrMsg. ErrMsg is
    ''' left untouched on success. The other overloads differ only in column type.
    ''' </summary>
    Friend Function AddDataColumn(ByRef dt As DataTable, ByVal Name As String, ByVal AllowNull As Boolean, _
                                  ByVal DefaultValue As Integer, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to add a data column to a datatable
        Dim dc As New DataColumn

        Try

            dc.DataType = System.Type.GetType("System.Int32")
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)

            'indicate success 
            Return True

        Catch ex As Exception
            LogException(ex, False)
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same as the Int32 overload, for a String column.
    ''' </summary>
    Friend Function AddDataColumn(ByRef dt As DataTable, ByVal Name As String, ByVal AllowNull As Boolean, _
                                  ByVal DefaultValue As String, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to add a data column to a datatable
        Dim dc As New DataColumn

        Try

            dc.DataType = System.Type.GetType("System.String")
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)

            'indicate success 
            Return True

        Catch ex As Exception
            LogException(ex, False)
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    Friend Function AddDataColumn(ByRef dt As DataTable, ByVal Name As String, ByVal AllowNull As Boolean, _
                                  ByVal DefaultValue As DateTime, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to add a data column to a datatable
        Dim dc As New DataColumn

        Try

            dc.DataType = System.Type.GetType("System.DateTime")
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)

            'indicate success 
            Return True

        Catch ex As Exception
            LogException(ex, False)
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    Friend Function AddDataColumn(ByRef dt As DataTable, ByVal Name As String, ByVal AllowNull As Boolean, _
                                  ByVal DefaultValue As Single, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to add a data column to a datatable
        Dim dc As New DataColumn

        Try

            dc.DataType = System.Type.GetType("System.Single")
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)

            'indicate success 
            Return True

        Catch ex As Exception
            LogException(ex, False)
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    Friend Function AddDataColumn(ByRef dt As DataTable, ByVal Name As String, ByVal AllowNull As Boolean, _
                                  ByVal DefaultValue As Boolean, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to add a data column to a datatable
        Dim dc As New DataColumn

        Try

            dc.DataType = System.Type.GetType("System.Boolean")
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)

            'indicate success 
            Return True

        Catch ex As Exception
            LogException(ex, False)
            ErrMsg = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Finds the first row whose strIndexColumn equals strIndexValue and returns strValueColumn as
    ''' text. If strDefault is Nothing, a missing row, a null value or any error makes the method
    ''' return False. Any other default, even "", turns those cases into success with strDefault
    ''' returned.
    ''' </summary>
    Friend Function GetDataSetValue(ByRef ds As DataSet, ByVal strTable As String, ByVal strIndexColumn As String, _
                             ByVal strIndexValue As String, ByVal strValueColumn As String, ByRef strValue As String, _
                             Optional ByVal strDefault As String = Nothing, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to get a value from the modData dataset

        Dim DataRows() As DataRow

        ' Single quotes in the value are doubled for the filter expression, so it's becomes
        ' 'it''s'. The column name is inserted as is and must be valid in a filter expression.
        ' When several rows match, only the first is used.
        Try

            'get data associated with the specified record
            DataRows = ds.Tables(strTable).Select(strIndexColumn & " = '" & Replace(strIndexValue, "'", "''") & "'")

            If DataRows.Length = 0 Then

                'no data returned
                If IsNothing(strDefault) Then
                    'data not found and no default value specified, notify of error
                    ErrMsg = "Record not found!"
                    Return False
                Else
                    'return default
                    strValue = strDefault
                    Return True
                End If

            End If

            If IsDBNull(DataRows(0)(strValueColumn)) Then
                'no value found, return default if specified
                If IsNothing(strDefault) Then
                    'null Data value and no default value specified, notify of error
                    ErrMsg = "Value is null!"
                    Return False
                Else
                    'return default value
                    strValue = strDefault
                    Return True
                End If
            End If

            'return dataset column value
            strValue = CType(DataRows(0)(strValueColumn), String)

            'return success
            Return True

        Catch ex As Exception 'handle errors
            'notify of error, return false
            If IsNothing(strDefault) Then
                ' A missing table or column also lands here, so with a default given it cannot be
                ' told apart from a stored value.
                ErrMsg = "Error getting value:  " & ex.Message
                Return False
            Else
                'return default
                strValue = strDefault
                Return True
            End If

        End Try

    End Function

    ''' <summary>
    ''' ds is replaced with a new DataSet before reading, so the caller's old reference is dropped
    ''' even if ReadXml then fails. A missing file fails earlier and leaves ds as passed.
    ''' XmlReadMode.Auto picks up the schema that SaveXMLdata writes, which keeps the column types.
    ''' </summary>
    Friend Function LoadXMLdata(ByVal FileName As String, _
                                            ByRef ds As DataSet, _
                                            Optional ByRef TableNames As String() = Nothing, _
                                            Optional ByRef ErrMsg As String = "") As Boolean
        'use this function to load configuration xml data into a data set

        Dim ndx As Integer

        Try
            If Not My.Computer.FileSystem.FileExists(FileName) Then
                Throw New ApplicationException("XML data file """ & FileName & """ not found!")
            Else
                'destroy the dataset
                ds = Nothing
                'make a new one
                ds = New DataSet
                'load the xml data
                ds.ReadXml(FileName, XmlReadMode.Auto)
                'set table names
                ReDim TableNames(ds.Tables.Count - 1)
                ' With no tables the array is redimensioned to -1, which gives an empty array, and
                ' this loop does not run.
                For ndx = 0 To ds.Tables.Count - 1
                    TableNames(ndx) = ds.Tables(ndx).TableName
                Next ndx
            End If

            'indicate success 
            Return True

        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the schema along with the data so LoadXMLdata can restore the column types. The
    ''' existing file is deleted first, so if WriteXml then fails, no file is left at FileName.
    ''' </summary>
    Friend Function SaveXMLdata(ByVal FileName As String, _
                                            ByRef ds As DataSet, _
                                            Optional ByRef ErrMsg As String = "") As Boolean
        'use this function to save data from a data set to an xml file

        Try
            'first, delete the xml data file if it exists
            If My.Computer.FileSystem.FileExists(FileName) Then
                My.Computer.FileSystem.DeleteFile(FileName)
            End If
            'save the data to the XML file
            ds.WriteXml(FileName, XmlWriteMode.WriteSchema)

            'indicate success 
            Return True

        Catch ex As Exception
            ErrMsg = "Error saving data to XML file """ & FileName & ":  " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates strValueColumn in the first matching row, or adds a row when none matches. The other
    ''' columns of a new row take their defaults. A column that disallows null and has no default
    ''' makes Rows.Add fail, and the method then returns False. AcceptChanges commits pending edits
    ''' across the whole data set, so afterwards no row reports as changed. Nothing is written to
    ''' disk; SaveXMLdata does that.
    ''' </summary>
    Friend Function SetDataSetValue(ByRef ds As DataSet, ByVal strTable As String, ByVal strIndexColumn As String, _
                             ByVal strIndexValue As String, ByVal strValueColumn As String, _
                             ByVal strValue As String, Optional ByRef ErrMsg As String = "") As Boolean
        'use this procedure to set a value in the modData dataset
        '*******************************************************
        'NOTE:  if the specified record is not found, it is added
        '*******************************************************

        Dim DataRows() As DataRow
        Dim dr As DataRow

        ' The filter quoting works the same as in GetDataSetValue.
        Try

            'get data associated with the specified record 
            DataRows = ds.Tables(strTable).Select(strIndexColumn & " = '" & Replace(strIndexValue, "'", "''") & "'")

            If DataRows.Length = 0 Then

                'no record found, add new record
                dr = ds.Tables(strTable).NewRow
                dr(strIndexColumn) = strIndexValue
                dr(strValueColumn) = strValue
                ds.Tables(strTable).Rows.Add(dr)

            Else

                'set dataset column value
                DataRows(0)(strValueColumn) = strValue

            End If

            'save changes
            ds.AcceptChanges()

            'return success
            Return True

        Catch ex As Exception 'handle errors
            'notify of error, return false
            ErrMsg = "Error setting value:  " & ex.Message
            Return False

        End Try

    End Function

End Module
