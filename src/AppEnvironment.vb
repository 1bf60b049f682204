Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' 設定ファイル IntraBannin_Environment.xml (IntraBannin_ARPList.csv と同じフォルダ) の内容。
''' </summary>
Public Class AppEnvironment
    Public SelectedDeviceIP As String = ""
    Public MyMacAddress As String = ""
    Public SerialNo As String = ""
    ' 使用許諾に同意済みかどうか
    Public Agree As Boolean = False

    ''' <summary>
    ''' The path is resolved on every call, so it follows m_APPFOLDER even after the tests point it
    ''' at a temporary folder.
    ''' </summary>
    Private Shared Function FilePath() As String
        Return Path.Combine(m_APPFOLDER, "IntraBannin_Environment.xml")
    End Function

    ' ファイルがない場合 (初回起動) は初期値を返す
    Public Shared Function Load() As AppEnvironment
        If Not File.Exists(FilePath()) Then Return New AppEnvironment
        Using reader As New StreamReader(FilePath())
            ' XmlSerializer fills the public fields; an element missing from the file leaves that
            ' field at its initializer.
            Return CType(New XmlSerializer(GetType(AppEnvironment)).Deserialize(reader), AppEnvironment)
        End Using
    End Function

    Public Sub Save()
        ' StreamWriter replaces the whole file, so each Save writes every field as it currently
        ' stands in this object.
        Using writer As New StreamWriter(FilePath())
            Call New XmlSerializer(GetType(AppEnvironment)).Serialize(writer, Me)
        End Using
    End Sub
End Class
