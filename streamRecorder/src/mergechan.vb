' Imports stream entries into the browser list and the recorded state from two sources: a text
' file of embed-script lines, and an XML list of articles. Each handler builds a stream object. It
' then passes the fields in the same order, first to the main form's addItemProc and then to
' AppConstants.DefaultState.add, so both stores get one entry sharing one new GUID. The text
' import parses each entry from a pair of lines. The XML import skips any article whose title is
' already recorded.
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls.ViewInfo
Imports DevExpress.XtraEditors.Drawing

Public Class mergechan
    ' Ends a page id inside the variables line, and starts the recorded title that is compared.
    Private mMarker As String = "&"

    ''' <summary>
    ''' Reads the whole chosen file into memory before parsing, so the reader is closed before any
    ''' entry is added. Only the first selected file is used.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' recuperation du fichier a importer
        Me.ofd.Filter = "(txt file)|*.txt"
        If Me.ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim fileName As String = Me.ofd.FileNames(0)
        Dim sr As New StreamReader(fileName)
        Dim readLine As String = String.Empty
        Dim readFile As New ArrayList
        Dim i As Integer
        Do
            readLine = sr.ReadLine
            If Not readLine Is Nothing Then
                readFile.Add(readLine)
            End If
        Loop While Not readLine Is Nothing
        ' fermeture du fichier
        sr.Close()
        'ajout dans la BDD

        On Error Resume Next
        ' From here on, an error in one entry does not end the handler, so later lines of the file
        ' are still processed.
        Dim t_titre, t_page As String
        For i = 0 To readFile.Count - 1
            Dim sCh As String = CStr(readFile(i))
            ' An entry starts on a line whose first nine characters are "SWFObject". Its title
            ' comes from that line and its URLs from the line after it.
            If sCh.Substring(0, 9) = "SWFObject" Then
                ' titre
                t_titre = ShellHelper.ExtractBetween(readFile(i).ToString, "SWFObject", ".addVariable", 1, False)
                ' A line without an ".addVariable" call falls back to ".addParam" as the end of
                ' the title. An empty result from both means no entry is created for that line.
                If (t_titre.Length = 0) Then
                    t_titre = ShellHelper.ExtractBetween(readFile(i).ToString, "SWFObject", ".addParam", 1, False)
                End If
                If (t_titre.Length > 0) Then
                    ' streamURL 
                    ' Cleared first: on the last line the lookup below fails, and Resume Next must
                    ' not leave the previous entry's text here.
                    t_page = String.Empty
                    t_page = ShellHelper.ExtractBetween(readFile(i + 1).ToString, ".addVariable", ".addVariable", 1, False)
                    If (t_page.Length > 0) Then
                        'ajout
                        Dim x As New stream
                        x.title = t_titre
                        ' Each value is cut from the variables line at the first "&" after its
                        ' key, so a value containing "&" would be truncated there.
                        x.link = ShellHelper.ExtractBetween(t_page, "streamURL=", "&", 1, False)
                        x.swfURL = ShellHelper.ExtractBetween(t_page.ToString, "SWF_URL_START", "&", 1, False)
                        x.pageURL = ShellHelper.ExtractBetween(t_page.ToString, "streamPage?i=", mMarker, 1, False)
                        ' The text format carries no play path, verification, description or
                        ' image, so those are left empty. Every imported entry gets xtra "embed"
                        ' and language "fr".
                        x.playPath = String.Empty
                        x.swfVfy = String.Empty
                        x.xtra = "embed"
                        x.description = String.Empty
                        x.language = "fr"
                        x.imgURL = String.Empty
                        x.uid = System.Guid.NewGuid().ToString

                        'ajout dans la table du browser
                        My.Forms.main.addItemProc(x.title, x.swfURL, x.link, x.pageURL, x.playPath, x.language, x.xtra, x.swfVfy, x.description, x.imgURL, x.uid, False)

                        'ajout dans la table du recorded
                        AppConstants.DefaultState.add(x.title, x.swfURL, x.link, x.pageURL, x.playPath, x.language, x.xtra, x.swfVfy, x.description, x.imgURL, x.uid, False)
                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Merges the online XML article list into the recorded list, adding only articles whose title
    ''' is not already recorded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' recuperation de l'arbre
        Dim t_r As Integer
        Try
            Dim xmlDoc As New XmlDocument
            ' With no resolver, loading the file does not fetch external resources such as a
            ' referenced DTD.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(BelleraConf.cPath & BelleraConf.online_xml_file)
            Dim result As XmlNodeList = xmlDoc.GetElementsByTagName("article")
            Dim count As Integer = result.Count
            For t_r = 0 To count - 1
                'node article
                '<cl>FR-M6 | Paris Premiere</cl>
                '<fl>http://streams.tv-bretagne.com/cnx/mmsh/paris_premiere.wmv</fl>
                '<tt>TV5Monde</tt>
                '<ur>http://www.dailymotion.com/tv-5-monde</ur>
                '<cn>79</cn>
                '<lg>fr</lg>

                Dim t_titre, t_page, t_cn, t_ur, t_fl, t_cl, t_lg As String

                ' Each field is read by index from a document-wide tag list, so the n-th tt, lg,
                ' fl, ur, pg, cl and cn are taken to belong to the n-th article. If a list is
                ' shorter than the article count, Item returns Nothing, InnerText throws, and the
                ' Catch ends the merge.
                t_titre = xmlDoc.DocumentElement.GetElementsByTagName("tt").Item(t_r).InnerText
                t_lg = xmlDoc.DocumentElement.GetElementsByTagName("lg").Item(t_r).InnerText
                t_fl = xmlDoc.DocumentElement.GetElementsByTagName("fl").Item(t_r).InnerText
                t_ur = xmlDoc.DocumentElement.GetElementsByTagName("ur").Item(t_r).InnerText
                t_page = xmlDoc.DocumentElement.GetElementsByTagName("pg").Item(t_r).InnerText
                t_cl = xmlDoc.DocumentElement.GetElementsByTagName("cl").Item(t_r).InnerText
                t_cn = xmlDoc.DocumentElement.GetElementsByTagName("cn").Item(t_r).InnerText


                Dim test_titre As Boolean = False
                'on verifie si le titre n y est pas deja

                Dim it As Integer
                ' Scans every recorded stream for each article. The comparison ignores case, so an
                ' incoming "Arte" matches a recorded "ARTE" on the first test.
                For it = 0 To AppConstants.DefaultState.list.Count - 1
                    'test nom enregistrement


                    If DirectCast(AppConstants.DefaultState.list(it), stream).title.ToUpper = t_titre.ToUpper Then
                        test_titre = True
                        Exit For
                    Else
                        ' Prepending mMarker gives ExtractBetween a start marker at position 0, so a
                        ' recorded title such as "news.flv" reduces to "news" and still matches an
                        ' incoming "NEWS".
                        If ShellHelper.ExtractBetween(mMarker & DirectCast(AppConstants.DefaultState.list(it), stream).title, mMarker, ".flv", 1, False).ToUpper = t_titre.ToUpper Then
                            test_titre = True
                            Exit For
                        End If
                    End If

                Next

                ' Field mapping: ur becomes link, fl becomes swfURL, pg becomes pageURL, cl
                ' becomes playPath, cn becomes xtra and lg becomes language.
                If Not test_titre Then
                    Dim x As New stream
                    x.title = t_titre
                    x.link = t_ur
                    x.swfURL = t_fl
                    x.pageURL = t_page
                    x.playPath = t_cl
                    x.swfVfy = String.Empty
                    x.xtra = t_cn
                    x.description = String.Empty
                    x.language = t_lg
                    x.imgURL = String.Empty
                    x.uid = System.Guid.NewGuid().ToString

                    'ajout dans la table du browser
                    My.Forms.main.addItemProc(x.title, x.swfURL, x.link, x.pageURL, x.playPath, x.language, x.xtra, x.swfVfy, x.description, x.imgURL, x.uid, False)

                    'ajout dans la table du recorded
                    AppConstants.DefaultState.add(x.title, x.swfURL, x.link, x.pageURL, x.playPath, x.language, x.xtra, x.swfVfy, x.description, x.imgURL, x.uid, False)
                End If

            Next
        Catch exc As Exception
            ' Articles added before the failure stay in both stores. The remaining articles are
            ' not processed.
            MsgBox(exc.ToString)
        End Try
    End Sub
End Class
