''' <summary>
''' Reads an update manifest in the constructor and compares its version with SoftVersion. The XML
''' is loaded into a DataSet with DTDs prohibited. The first table's first row supplies the version,
''' description (with "^r" replaced by line breaks), image URL and download URL by column position.
''' Every value in the second table's first row goes into files. Nothing is caught, so read failures
''' propagate out of New. IsChanged reports any difference between the two version strings.
''' </summary>
Public Class VersionChecker
    Public thisVersion As String
    Public newVersion As String

    Public description, imageURL, downloadURL As String
    Public files As New ArrayList

    Public Sub New()
        thisVersion = SoftVersion
        Dim ds As New DataSet
        Dim settings As New System.Xml.XmlReaderSettings
        settings.ProhibitDtd = True
        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create("http://updates.example/LanroViaRedist/version.xml", settings)
            ds.ReadXml(reader)
        End Using
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                newVersion = ds.Tables(0).Rows(0)(0)
                description = ds.Tables(0).Rows(0).Item(1).ToString.Replace("^r", vbCrLf)
                imageURL = ds.Tables(0).Rows(0)(2)
                downloadURL = ds.Tables(0).Rows(0)(3)
                Dim it As Object
                For Each it In ds.Tables(1).Rows(0).ItemArray
                    files.Add(it.ToString)
                Next
            End If
        End If
    End Sub

    Public ReadOnly Property IsChanged() As Boolean
        Get
            Return Not (thisVersion = newVersion)
        End Get
    End Property

End Class
