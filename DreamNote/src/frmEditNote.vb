' Declares the fields of an editing form: the WinForms controls it shows, plus window geometry, an
' edit flag, mode flags, a file path, two images and two splitter ratios. The constructor builds
' the controls through InitializeComponent before anything else runs. Dispose releases the
' components container and then the base form. Plain Dim fields here are private and start at
' their type defaults, so code reading them must not assume they were set.
Imports System.Runtime.InteropServices 'DllImport

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents, so handler methods can attach to it with Handles
    ''' clauses, and assigning a new object to the field moves those handlers onto that object.
    ''' </summary>
    Friend WithEvents panList As System.Windows.Forms.Panel
    Friend WithEvents lstQuestion As System.Windows.Forms.ListView
    Friend WithEvents 문제 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents panControls As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents pannav As System.Windows.Forms.Panel
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnMaximize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents panControls_Liner As System.Windows.Forms.Panel
    Friend WithEvents chkCompress As System.Windows.Forms.CheckBox
    Friend WithEvents imglist As System.Windows.Forms.ImageList
    Friend WithEvents panList_Buttons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panList_Expander As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnInverseAll As System.Windows.Forms.Button
    Friend WithEvents btnCheckAll As System.Windows.Forms.Button
    Friend WithEvents panGroup As System.Windows.Forms.Panel
    Friend WithEvents splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents panQuestion As System.Windows.Forms.Panel
    Friend WithEvents panQuestion_Table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panQuestion_Buttons As System.Windows.Forms.Panel
    Friend WithEvents btnAddPicture As System.Windows.Forms.Button
    Friend WithEvents btnImageFromClipboard As System.Windows.Forms.Button
    Friend WithEvents btnRemovePicQuestion As System.Windows.Forms.Button
    Friend WithEvents btnSelectFromImageList As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents panAnswer As System.Windows.Forms.Panel
    Friend WithEvents panAnswer_Table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panAnswer_Toggles As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnToSubjective As System.Windows.Forms.Button
    Friend WithEvents btnToMultiple As System.Windows.Forms.Button
    Friend WithEvents panAnswer_Bottom As System.Windows.Forms.Panel
    Friend WithEvents btnImageFromClipboardDesc As System.Windows.Forms.Button
    Friend WithEvents btnRemovePicAnswer As System.Windows.Forms.Button
    Friend WithEvents btnSelectFromImageListDesc As System.Windows.Forms.Button
    Friend WithEvents btnAddPictureDesc As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnAddAnswer As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other fields, listAnswers has a control type from the DreamNote namespace rather
    ''' than System.Windows.Forms.
    ''' </summary>
    Friend WithEvents listAnswers As DreamNote.ctrlMultiAnswers
    Friend WithEvents picAnswer As System.Windows.Forms.PictureBox
    Friend WithEvents panQuestion_WidthFixer As System.Windows.Forms.Panel
    Friend WithEvents panAnswer_WidthFixer As System.Windows.Forms.Panel
    Friend WithEvents chkAutoQuestionaire As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoMultipleNum As System.Windows.Forms.CheckBox
    Friend WithEvents panLoading As System.Windows.Forms.Panel
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents linkUser As System.Windows.Forms.LinkLabel
    Friend WithEvents picUser As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents panNav_Liner As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    Dim formRegion As Rectangle 'formRegion를 캡쳐하기 위해
    ''' <summary>
    ''' These four integers start at 0, so any restore from them before they are first assigned
    ''' gives a zero-sized window at the screen origin.
    ''' </summary>
    Dim before_Left, before_Top, before_Width, before_Height As Integer
    Dim isMaximized As Boolean 'MaximizeBox가 True일 때, 임의의 현상태에서 MaximizeBox버튼을 클릭했을 때, 창 state와 Maximize버튼에 발생시키는 이벤트를 소스로 제어함
    Dim isModified As Boolean '수정사항 존재 여부
    Public testType As String '문제유형    
    Private Const BorderWidth As Integer = 6 ' 외곽선 굵기
    Public newMode As Boolean '일지 새로 생성일 경우 true
    Public notePath As String '일지파일 경로
    Public imgQuestion As Image '문제부분(왼쪽) 이미지
    Public imgAnswer As Image '해답부분(오른쪽) 이미지
    Public editGroup As Boolean '문제지 편집모드

    ''' <summary>
    ''' The field defaults to FormWindowState.Normal, the enum's zero value, until it is assigned.
    ''' </summary>
    Dim before_window_state As System.Windows.Forms.FormWindowState
    Dim closeConfirm As Boolean '닫기를 클릭한 것이 확실한 상태. True일 때 Move이벤트발생에 의해 창이 조그맣게 변경되고 다시 커지는 현상에 대한 해결

    '창 리사이즈에 대한 비율(0~1, 0.0~1.0). 늘어나고 줄어들어도 창크기에 대한 고정된 비율 유지
    Dim splitterRatio1 As Double
    ''' <summary>
    ''' Both ratios are Doubles and start at 0.0 until they are set.
    ''' </summary>
    Dim splitterRatio2 As Double

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. InitializeComponent must
    ''' run first, because the control fields are Nothing until it fills them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose still runs, and releases the form's window, even
        ' if disposing the container throws.
        Try
            ' disposing is False when the call comes from the finalizer, and then managed objects
            ' must not be touched. components stays Nothing when the form holds no container-owned
            ' parts, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
