Namespace My
    ''' <summary>
    ''' 本库的 My.MyDB，转到 renvorix 库的 My.MyDB
    ''' </summary>
    Friend Module MyDB
        ''' <summary>
        ''' Gives code in this library the renvorix host's shared database object and its
        ''' GetDataOption, so both libraries read the one value the application sets.
        ''' </summary>
        Public ReadOnly Property MainDataoption() As renvorix.DataOption.SuperOption
            Get
                Return Global.renvorix.My.MyDB.MainDataoption
            End Get
        End Property

        Public Function GetDataOption() As renvorix.DataOption.SuperOption
            Return Global.renvorix.My.MyDB.GetDataOption()
        End Function
    End Module
End Namespace
