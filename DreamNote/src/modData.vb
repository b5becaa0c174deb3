Imports System.IO
Imports System.Text
Imports System.Xml
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' 열려 있는 노트와 진행 중인 테스트, 로그인한 사용자의 정보
''' </summary>
Module modData

    ' 노트 및 테스트: 한 노트와 한 테스트는 최대 250문제, 이미지 태그는 최대 1000개
    Public NOTE As New XmlDocument
    ' 0: 행 번호, 1: 묶음(group) XML, 2: 결과(1 정답, -1 오답, 0 건너뜀, 3 기록 없음), 3: 입력한 답
    ' doIntegration이 마지막 행 다음 행(250)까지 초기화하므로 251행
    Public NOTE_list(250, 3) As String
    Public NOTE_list_count As Integer
    Public NOTE_order(250) As Integer
    Public NOTE_images_tag(1000) As String
    Public NOTE_images_count As Integer
    Public NOTE_type As String = ""
    Public NOTE_scriptver As String = ""

    ' 카드 객관식: 0 선택한 보기 위치, 1 정답 보기 위치, 2 보기로 쓴 NOTE_card_answers 번호들(;)
    Public NOTE_card_history(250, 2) As String
    Public NOTE_card_answers(250) As String
    Public NOTE_card_answers_count As Integer
    Public NOTE_card_multiple As Boolean
    Public NOTE_card_multiple_count As Integer

    ' 타이머(초)
    Public NOTE_timer As Integer
    Public NOTE_usetimer As Boolean
    Public NOTE_usetimer_alltest As Boolean
    Public NOTE_usetimer_time As Integer

    Public NOTE_count_right As Integer
    Public NOTE_count_wrong As Integer
    Public NOTE_count_default As Integer

    ' 사용자
    Public MY_userid As String = ""
    Public MY_pw As String = ""
    Public MY_nickname As String = ""
    Public MY_hash As String = ""
    Public MY_customlogo As Image

    ''' <summary>
    ''' 노트 XML을 .dnt(텍스트)로, compress가 True이면 _notescript.mdt 하나를 담은 .dnz(zip)로 저장
    ''' </summary>
    Public Sub NOTE_save(ByVal xml As String, ByVal filePath As String, ByVal compress As Boolean)
        If Not compress Then
            File.WriteAllText(filePath, xml, Encoding.UTF8)
            Exit Sub
        End If
        Using zs As New ZipOutputStream(File.Create(filePath))
            zs.PutNextEntry(New ZipEntry("_notescript.mdt"))
            Dim data As Byte() = Encoding.UTF8.GetBytes(xml)
            zs.Write(data, 0, data.Length)
            zs.CloseEntry()
        End Using
    End Sub

End Module
