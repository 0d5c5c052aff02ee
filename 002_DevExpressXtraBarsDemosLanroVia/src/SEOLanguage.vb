Imports System.Windows.Forms
Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers


Public Class SEOLanguage
    Inherits XPObject
    ''' <summary>
    ''' Each record pairs a display name with one code string per engine. LoadLanguages seeds these
    ''' records.
    ''' </summary>
    Public LanguageName, GoogleCode, MSNCode, YahooCode As String

    ''' <summary>
    ''' Returns every language sorted by name. Only when the table is empty does it first create 35
    ''' records from the arrays below. It then queries again.
    ''' </summary>
    Public Shared Function LoadLanguages() As XPCollection
        Dim retval As XPCollection = New XPCollection(GetType(SEOLanguage), Nothing, New SortProperty("LanguageName", SortingDirection.Ascending))
        If retval Is Nothing Then Return Nothing
        ' Reading Count loads the collection. Any existing row skips seeding, so a partial table
        ' is never topped up.
        If retval.Count > 0 Then
            Return retval
        End If
        ' The four arrays are parallel: index i describes the same language in each of them. The
        ' loop is bounded by theLanguages, so a shorter code array would throw
        ' IndexOutOfRangeException and a longer one would have its extra entries ignored.
        Dim theLanguages() As String = {"Arabic", "Bulgarian", "Catalan", "Chinese (Simplified)", "Chinese (Traditional)", "Croatian", "Czec", _
                                   "Danish", "Dutch", "English", "Estonian", "Finnish", "French", "German", "Greek", "Hebrew", _
                                   "Hungarian", "Icelandic", "Indonesian", "Italian", "Japanese", "Korean", "Latvian", "Lithuanian", _
                                   "Norwegian", "Polish", "Portuguese", "Romanian", "Russian", "Serbian", "Slovak", "Slovenian", "Spanish", "Swedish", _
                                   "Turkish"}
        Dim theGoogleCodes() As String = {"ar", "bg", "ca", "zh-CN", "zh-TW", "hr", "cs", "da", "nl", "en", "et", "fi", "fr", "de", "el", "iw", "hu", "is", _
                                          "id", "it", "ja", "ko", "lv", "lt", "no", "pl", "pt", "ro", "ru", "sr", "sk", "sl", "es", "sv", "tr"}

        Dim theMsnCodes() As String = {"ar-AR", "bg-BG", "ca-CA", "zh-CN", "zh-TW", "hr-HR", "cs-CS", "da-DA", "nl-NL", "en-EN", "et-ET", "fi-FI", "fr-FR", "de-DE", "el-EL", "iw-IW", "hu-HU", "is-IS", _
                                       "id-ID", "it-IT", "ja-JA", "ko-KO", "lv-LV", "lt-LT", "no-NO", "pl-PL", "pt-PT", "ro-RO", "ru-RU", "sr-SR", "sk-SK", "sl-SL", "es-ES", "sv-SV", "tr-TR"}
        Dim theYaCodes() As String = {"ar", "bg", "ca", "zh-CN", "zh-TW", "hr", "cs", "da", "nl", "en", "et", "fi", "fr", "de", "el", "iw", "hu", "is", _
                                       "id", "it", "ja", "ko", "lv", "lt", "no", "pl", "pt", "ro", "ru", "sr", "sk", "sl", "es", "sv", "tr"}


        Dim i As Integer = 0
        For i = 0 To theLanguages.Length - 1
            Dim item As New SEOLanguage
            item.LanguageName = theLanguages(i)
            item.GoogleCode = theGoogleCodes(i)
            item.MSNCode = theMsnCodes(i)
            item.YahooCode = theYaCodes(i)
            ' Each item is saved on its own as it is built, so an exception midway leaves the
            ' earlier languages stored.
            item.Save()
        Next
        ' A fresh collection is built so that the newly saved rows come back sorted by
        ' LanguageName.
        Return New XPCollection(GetType(SEOLanguage), Nothing, New SortProperty("LanguageName", SortingDirection.Ascending))
    End Function

    ''' <summary>
    ''' Matches LanguageName exactly and returns the first hit. When nothing matches, control
    ''' reaches End Function and the function returns Nothing.
    ''' </summary>
    Public Shared Function GetByName(ByVal nm As String) As SEOLanguage
        Dim crit As BinaryOperator = New BinaryOperator("LanguageName", nm, BinaryOperatorType.Equal)
        Dim theItem As New DevExpress.Xpo.XPCollection(GetType(SEOLanguage), crit, New SortProperty() {})
        If theItem.Count > 0 Then
            Return theItem(0)
        End If

    End Function

    Public Overrides Function ToString() As String
        Return Me.LanguageName
    End Function
End Class
