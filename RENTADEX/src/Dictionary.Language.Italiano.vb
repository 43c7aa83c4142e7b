Namespace Global.Dictionary.Language
    ''' <summary>
    ''' The type of the vocabolario fields (Variabili_applicazione and IntX). The words themselves
    ''' come from Languages\*.dec_dict through Languages.GetWord.
    ''' </summary>
    Public Class Italiano
    End Class
End Namespace
