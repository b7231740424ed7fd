' Holds the state half of the Frm_stcode form: string flags that default to "Y" or "N",
' Thai-language message texts, and the designer-style constructor and Dispose override.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim mCanopen As String = ("Y")
    ''' <summary>
    ''' Like mCanopen, each permission flag is stored as the string "Y" rather than as a Boolean.
    ''' </summary>
    Dim mCanadd As String = ("Y")
    Dim mCanedit As String = ("Y")
    Dim mCandelete As String = ("Y")
    Dim mCanprint As String = ("Y")
    Dim mCandesign As String = ("Y")
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = ("N")
    Dim mChkLoop As Boolean = False
    Dim mPathfile As String = ("")
    'Msg
    Dim mErrorMsg As String = ("ไม่สามารถจัดการข้อมูล เนื่องจาก ")
    Dim mAddMsg As String = ("ต้องการบันทึกข้อมูลนี้หรือไม่ ? ")
    Dim mEditMsg As String = ("ต้องการแก้ไขข้อมูลนี้หรือไม่ ? ")
    Dim mDeleteMsg As String = ("ต้องการลบข้อมูลนี้หรือไม่ ? ")
    Dim mWarningMsg As String = ("ไม่มีการป้อนรหัส โปรดตรวจสอบ !")
    Dim mNotFoundMsg As String = ("ไม่พบข้อมูล โปรดตรวจสอบ !")
    Dim mDupMsg As String = ("ข้อมูลซ้ำ โปรดตรวจสอบ !")
    Dim mDeletePicture As String = ("ต้องการลบรูปภาพนี้หรือไม่ !")

    Dim mCheckQuan As String = ("สินค้ามี Series ไม่สามารถมีมากกว่าหนึ่งหน่วยได้โปรดตรวจสอบ")
    Dim mCheckCountMain As String = ("ไม่มีการป้อนหน่วยนับหลักโปรดตรวจสอบ ! ")
    Dim mCheckLocation As String = ("ไม่มีการป้อนรหัสคลังหลักโปรดตรวจสอบ ! ")
    Dim mCheckCount As String = ("ไม่มีการป้อนหน่วยนับ โปรดตรวจสอบ ! ")
    Dim mCheckStock As String = ("ข้อมูลคลังซ้ำ โปรดตรวจสอบ ! ")
    Dim mCheckSN As String = ("หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! ")

    ''' <summary>
    ''' InitializeComponent comes from the designer part of this partial class and builds the
    ''' controls, so it must run before any control is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose call, not during
        ' finalization, and only if the designer created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base Form cleanup runs in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
