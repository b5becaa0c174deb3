Imports System.IO
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

''' <summary>
''' 텍스트 압축(Base64로 XML에 담음)과 .dnz 압축 해제
''' </summary>
Module modZip

    Public Function Zip(ByVal text As String) As String
        Using ms As New MemoryStream
            Using ds As New DeflaterOutputStream(ms)
                Dim data As Byte() = Encoding.UTF8.GetBytes(text)
                ds.Write(data, 0, data.Length)
            End Using
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

    Public Function UnZip(ByVal text As String) As String
        Using ins As New InflaterInputStream(New MemoryStream(Convert.FromBase64String(text))), sr As New StreamReader(ins, Encoding.UTF8)
            Return sr.ReadToEnd
        End Using
    End Function

    ''' <summary>
    ''' .dnz 안의 _notescript.mdt를 노트와 같은 폴더에 풀어 놓는다. 읽은 쪽에서 지운다.
    ''' </summary>
    Public Sub DecompressFile(ByVal filePath As String)
        Using zf As New ZipFile(filePath)
            Using zs As Stream = zf.GetInputStream(zf.GetEntry("_notescript.mdt")), fs As FileStream = File.Create(Path.Combine(Path.GetDirectoryName(filePath), "_notescript.mdt"))
                zs.CopyTo(fs)
            End Using
        End Using
    End Sub

End Module
