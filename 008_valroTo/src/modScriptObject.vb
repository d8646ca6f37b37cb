Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Module modScriptObject
    ''' <summary>
    ''' Reads the connection settings from Data(1) to Data(6), opens the connection, then runs up to
    ''' three independent sections switched by Data(7), Data(12) and Data(17). Each section builds a
    ''' text in t and stores it with Save2Variable, taking the variable name from DataOrg rather
    ''' than Data.
    ''' </summary>
    Friend Sub RunScriptObject(ByVal Data() As String, ByVal DataOrg() As String)
        ' Declared outside the Try so the Finally block can still reach it and close it.
        Dim cn As DatabaseSQLSERVERexport

        Dim t As String = ""

        cn = New DatabaseSQLSERVERexport
        Try
            LogMessage(My.Resources.SID2084, LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(My.Resources.SID2082 & Data(1) & My.Resources.SID2085, LogMessageEnum.eNormal, gAutoLog, False)
            ' Data(0) is never read here; the fields start at index 1.
            cn.Server = Data(1)
            cn.Database = Data(2)
            cn.Username = Data(3)
            cn.Password = Data(4)
            ' Data(5) and Data(6) are strings assigned straight to these properties, so any
            ' conversion happens on assignment.
            cn.UseLogonIdentity = Data(5)
            cn.PersisSecurityInfo = Data(6)
            ' If the open fails, no section runs and only the error is logged, but the close at
            ' the end is still called.
            If cn.Open = True Then
                ' First section, for the table named in Data(8), with its result saved under the
                ' name in DataOrg(9).
                If Data(7) = My.Resources.SID2086 Then
                    'get Table Structure
                    LogMessage(My.Resources.SID2083 & Data(8) & My.Resources.SID2087, LogMessageEnum.eNormal, gAutoLog, False)
                    t = ""
                    ' The optional leading text depends on two options: Data(10) takes precedence,
                    ' and Data(11) is used only when Data(10) does not match.
                    If Data(10) = My.Resources.SID2088 Or Data(11) = My.Resources.SID2089 Then
                        If Data(10) = My.Resources.SID2088 Then
                            t = My.Resources.SID2090 & Data(8) & My.Resources.SID2091
                        Else
                            t = My.Resources.SID2092 & Data(8) & My.Resources.SID2093 & Data(8) & My.Resources.SID2094
                        End If
                    End If
                    t = t & My.Resources.SID2095 & Data(8) & My.Resources.SID2096
                    ' Query returns False on failure, and the reason is then read from
                    ' cn.ErrorMessage.
                    If cn.Query(My.Resources.SID2097 & Data(8) & My.Resources.SID2098) Then
                        Dim vType As String
                        Dim vMessage As String
                        Dim vValue As Object
                        ' cn.Read() with no argument returns the reader, and calling Read on it
                        ' advances one row; cn.Read(name) returns that column of the current row.
                        Do While cn.Read().Read() = True
                            t = t & My.Resources.SID2099 & cn.Read("column_name") & My.Resources.SID2110 & cn.Read(My.Resources.SID2111) & My.Resources.SID2112
                            ' Appending an empty string forces the column value into a String
                            ' before the comparisons below.
                            vType = cn.Read("type") & ""
                            If vType = My.Resources.SID2114 Then
                                vType = My.Resources.SID2115
                            End If
                            vValue = cn.Read("default")
                            ' vValue is an Object, so this comparison and the Select Case below
                            ' are resolved at run time against the resource text.
                            If vValue = My.Resources.SID2116 Then
                                t = t & My.Resources.SID2117 & vType & My.Resources.SID2118
                            Else
                                ' At most one branch matches; if none does, nothing is added for
                                ' this part and the loop goes straight on to the nullable text.
                                Select Case vValue
                                    Case Is = My.Resources.SID2119
                                        ' Some branches cast the reader to OleDbDataReader before
                                        ' indexing, so they work only when the connection returns
                                        ' that reader type.
                                        t = t & My.Resources.SID2120 & DirectCast(cn.Read, OleDbDataReader)("default") & My.Resources.SID2121
                                    Case Is = My.Resources.SID2127
                                        t = t & My.Resources.SID2128 & DirectCast(cn.Read, OleDbDataReader)("default") & My.Resources.SID2129
                                    Case Is = My.Resources.SID2130
                                        t = t & My.Resources.SID2131 & cn.Read("default") & My.Resources.SID2132 & cn.Read("maxsize") & My.Resources.SID2133
                                    Case Is = My.Resources.SID2134
                                        t = t & My.Resources.SID2135 & vType & My.Resources.SID2136
                                    Case Is = My.Resources.SID2137
                                        t = t & My.Resources.SID2138 & cn.Read("default") & My.Resources.SID2139 & DirectCast(cn.Read, OleDbDataReader)("maxsize") & My.Resources.SID2140
                                    Case Is = My.Resources.SID2141
                                        t = t & My.Resources.SID2142 & vType & My.Resources.SID2143
                                    Case Is = My.Resources.SID2144
                                        t = t & My.Resources.SID2145 & cn.Read("default") & My.Resources.SID2146
                                    Case Is = My.Resources.SID2147
                                        t = t & My.Resources.SID2148 & vType & My.Resources.SID2149
                                    Case Is = My.Resources.SID2150
                                        t = t & My.Resources.SID2151 & vType & My.Resources.SID2152
                                End Select
                            End If
                            ' The text defaults to SID2156 and is replaced only when the nullable
                            ' column equals SID2157.
                            vMessage = My.Resources.SID2156
                            If (cn.Read("nullable") = My.Resources.SID2157) Then
                                vMessage = My.Resources.SID2158
                            End If
                            t = t & vMessage & My.Resources.SID2158a
                        Loop
                        ' Drops the last three characters, the text appended after the final
                        ' column, and then closes the text with SID2159.
                        t = t.Substring(0, t.Length - 3) & My.Resources.SID2159
                        Save2Variable(DataOrg(9), t)
                        LogMessage(My.Resources.SID2160 & DataOrg(9), LogMessageEnum.eNormal, gAutoLog, False)
                    Else
                        LogMessage(My.Resources.SID2161 & cn.ErrorMessage, LogMessageEnum.eError, True, False)
                    End If
                End If

                ' Second section; it runs whether or not the first one did, with the table in
                ' Data(13) and the target name in DataOrg(14).
                If Data(12) = My.Resources.SID2162 Then
                    'get primary table to Jason format
                    LogMessage(My.Resources.SID2163 & Data(13) & My.Resources.SID2164, LogMessageEnum.eNormal, gAutoLog, False)
                    ' Reset, because t still holds the first section's result.
                    t = ""
                    If Data(15) = My.Resources.SID2165 Or Data(16) = My.Resources.SID2166 Then
                        If Data(15) = My.Resources.SID2167 Then
                            t = My.Resources.SID2168 & Data(13) & My.Resources.SID2169
                        Else
                            t = My.Resources.SID2170 & Data(13) & My.Resources.SID2171 & Data(13) & My.Resources.SID2172
                        End If
                    End If
                    ' Each row adds one trimmed value followed by SID2176.
                    If cn.Query(My.Resources.SID2173 & Data(13) & My.Resources.SID2174) Then
                        Do While cn.Read().Read() = True
                            t &= cn.Read(My.Resources.SID2175).ToString.Trim & My.Resources.SID2176
                        Loop
                        ' Math.Max keeps the length from going negative: for example, with no
                        ' prefix and no rows, t is "" and Substring(0, 0) gives "" instead of
                        ' throwing.
                        t = t.Substring(0, Math.Max(0, t.Length - 2)) & My.Resources.SID2177
                        Save2Variable(DataOrg(14), t)
                        LogMessage(My.Resources.SID2178 & DataOrg(14), LogMessageEnum.eNormal, gAutoLog, False)
                    Else
                        LogMessage(My.Resources.SID2179 & cn.ErrorMessage, LogMessageEnum.eError, True, False)
                    End If
                End If

                ' Third section, which has no prefix options; the table is in Data(18) and the
                ' result is saved under DataOrg(19).
                If Data(17) = My.Resources.SID2180 Then
                    'get primary key structure
                    LogMessage(My.Resources.SID2181 & Data(18) & My.Resources.SID2182, LogMessageEnum.eNormal, gAutoLog, False)
                    t = ""
                    If cn.Query(My.Resources.SID2183 & Data(18) & My.Resources.SID2184) Then
                        Do While cn.Read().Read() = True
                            t &= cn.Read(My.Resources.SID2185).ToString.Trim & My.Resources.SID2186
                        Loop
                        ' Trims the last two characters as at the end of the second section, so an
                        ' empty result still gets the closing SID2187.
                        t = t.Substring(0, Math.Max(0, t.Length - 2)) & My.Resources.SID2187
                        Save2Variable(DataOrg(19), t)
                        LogMessage(My.Resources.SID2188 & DataOrg(19), LogMessageEnum.eNormal, gAutoLog, False)
                    Else
                        LogMessage(My.Resources.SID2189 & cn.ErrorMessage, LogMessageEnum.eError, True, False)
                    End If
                End If
            Else
                ' Errors are logged with True as the third argument, while normal progress
                ' messages use gAutoLog.
                LogMessage(My.Resources.SID2190 & cn.ErrorMessage, LogMessageEnum.eError, True, False)
            End If
            LogMessage(My.Resources.SID2191, LogMessageEnum.eNormal, gAutoLog, False)
            ' Reached whether or not the open succeeded, so Close must handle a connection that
            ' never opened.
            cn.Close()
            LogMessage(My.Resources.SID2192, LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            ' Any exception from the sections is logged with the current command name and is not
            ' rethrown, so the caller carries on.
            LogMessage(My.Resources.SID2193 & gCommandName & My.Resources.SID2194 & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            Try
                ' Closes again only when an exception skipped the close above; errors from this
                ' close are swallowed so they don't replace the error already logged.
                If cn.isOpen Then
                    cn.Close()
                End If
            Catch ex As Exception
                'ignore the error
            End Try
            cn = Nothing
        End Try
    End Sub
End Module
