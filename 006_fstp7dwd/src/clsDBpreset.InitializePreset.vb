''' <summary>
''' The other half of clsDBpreset: InitializePreset, which its constructor calls, starts every
''' text field of the preset empty.
''' </summary>
Partial Class clsDBpreset

    Private Sub InitializePreset(ByVal preset As clsDBpreset)
        With preset
            .dbName = ""
            .dbDescription = ""
            .dbServer = ""
            .dbMDB = ""
            .dbDSN = ""
            .dbUID = ""
            .dbPWD = ""
            .dbDB = ""
            .dbType = ""
        End With
    End Sub

End Class
