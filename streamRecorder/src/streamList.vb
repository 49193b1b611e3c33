''' <summary>
''' Keeps an ordered, untyped collection of stream records, which are built through add and looked
''' up by their uid.
''' </summary>
Public Class streamList
    Public list As New ArrayList

    Public Sub add(ByVal mytitle As String, ByVal mySWFURL As String, ByVal myLink As String, ByVal myPageURL As String, ByVal myplaypath As String, ByVal myLang As String, ByVal myXtra As String, ByVal SwfVfy As String, ByVal description As String, ByVal inURLimg As String, ByVal inUID As String, ByVal inFavorite As Boolean)
        Dim inStream As New stream
        inStream.title = mytitle
        inStream.swfURL = mySWFURL
        inStream.link = myLink
        inStream.pageURL = myPageURL
        inStream.playPath = myplaypath
        inStream.language = myLang
        inStream.xtra = myXtra
        inStream.swfVfy = SwfVfy
        inStream.description = description
        inStream.imgURL = inURLimg
        inStream.favorite = inFavorite
        ' An empty uid gets a fresh GUID string, so each record has an identifier. A supplied uid
        ' is kept as is, with no check for duplicates, and a Nothing uid throws on Length.
        If inUID.Length = 0 Then
            inStream.uid = Guid.NewGuid.ToString
        Else
            inStream.uid = inUID
        End If
        list.Add(inStream)
    End Sub

    ''' <summary>
    ''' A linear scan returns the first record whose uid matches, or Nothing when none does.
    ''' </summary>
    Public Function getStreamFromUID(ByVal inUID As String) As stream
        Dim found As stream = Nothing
        For i As Integer = 0 To list.Count - 1
            If CType(list(i), stream).uid = inUID Then
                found = CType(list(i), stream)
                Exit For
            End If
        Next
        Return found
    End Function

End Class
