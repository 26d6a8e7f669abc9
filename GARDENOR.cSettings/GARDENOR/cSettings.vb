' Stores application settings and the state of WinForms controls in an INI file through
' Settings.Ini, keyed by section and parameter name. The typed Read and Write methods, plus
' ReadSection and ReadSections, are the only members that open the store. The Setting,
' LoadSetting, SaveSetting, LoadCaption, LoadCaptionEx and SaveCaption helpers all go through
' them, choosing what to read or write from the runtime type of the control passed in. Path,
' SetType and Unicode are shared state read on each call, so they should be set before loading or
' saving. Controls are matched by a fixed chain of TypeOf tests, and a control that passes several
' tests gets only the first matching branch's handling.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms


Namespace GARDENOR
''' <summary>
''' Wraps Settings.Ini behind a store type. mType starts as Ini, the first enum member, so INI storage is
''' the default. Every call builds a new Settings.Ini on Path, so a changed Path applies from the next call
''' on.
''' </summary>
Public Class cSettings
    ''' <summary>
    ''' Only Ini has a storage path in this class; for Registry, Xml and DB the typed reads return
    ''' the caller's default and the writes do nothing.
    ''' </summary>
    Enum SettingsType
        Ini
        Registry
        Xml
        DB
    End Enum

    ''' <summary>
    ''' File name handed to every Settings.Ini this class creates; it is read afresh on each call.
    ''' </summary>
    Private mPath As String
    Private mType As SettingsType
    ''' <summary>
    ''' False unless set; forwarded as UniCode to Settings.Ini on string, section and section-list
    ''' reads.
    ''' </summary>
    Private _unicode As Boolean = False

    ''' <summary>
    ''' An empty or omitted path is replaced by a fixed path, so mPath is not empty after
    ''' construction.
    ''' </summary>
    Public Sub New(Optional ByVal sPath As String = "")
        If sPath = "" Then
            Path = "1234"
        Else
            Path = sPath
        End If

    End Sub

    Public Property Unicode() As Boolean
        Get
            Return _unicode
        End Get
        Set(ByVal value As Boolean)
            _unicode = value
        End Set
    End Property

    Public Property SetType() As SettingsType
        Get
            Return mType
        End Get
        Set(ByVal value As SettingsType)
            mType = value
        End Set
    End Property

    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True in every case, including when mType is not Ini and nothing is written, so the
    ''' result does not tell a caller whether the value was stored.
    ''' </summary>
    Public Function WriteString(ByVal sSection As String, ByVal sParameter As String, ByVal sValue As String) As Boolean
        Select Case mType
            Case SettingsType.Ini
                Dim iSetting = New Settings.Ini(mPath)
                iSetting.WriteString(sSection, sParameter, sValue)
                Exit Select
        End Select

        Return True
    End Function

    Public Function WriteInteger(ByVal sSection As String, ByVal sParameter As String, sValue As Integer) As Boolean
        Select Case mType
            Case SettingsType.Ini
                Dim iSetting = New Settings.Ini(mPath)
                iSetting.WriteInteger(sSection, sParameter, sValue)
                Exit Select

        End Select

        Return True
    End Function

    ''' <summary>
    ''' ReadBool reads this value back with ReadInteger, so a stored zero gives False and any other
    ''' integer gives True.
    ''' </summary>
    Public Function WriteBool(ByVal sSection As String, ByVal sParameter As String, sValue As Boolean) As Boolean
        Select Case mType
            Case SettingsType.Ini
                Dim iSetting = New Settings.Ini(mPath)
                iSetting.WriteBool(sSection, sParameter, sValue)
                Exit Select

        End Select

        Return True
    End Function


    ''' <summary>
    ''' sDefault goes to Settings.Ini.GetString as the fallback; for store types other than Ini it
    ''' is returned directly and no file is opened.
    ''' </summary>
    Public Function ReadString(ByVal sSection As String, ByVal sParameter As String, Optional ByVal sDefault As String = "") As String
        Dim sOut As String
        Select Case mType
            Case SettingsType.Ini
                ' The Unicode flag is passed to Settings.Ini only for string and section reads.
                Dim iSetting = New Settings.Ini(mPath) With {
                    .UniCode = Unicode
                }
                sOut = iSetting.GetString(sSection, sParameter, sDefault)
                ' A quoted value is read without its quotes, as Windows' profile functions read it; the
                ' language files hold the texts that CLanguage.GetText wrote back quoted.
                If sOut IsNot Nothing AndAlso sOut.Length > 1 AndAlso sOut.StartsWith("""") AndAlso sOut.EndsWith("""") Then
                    sOut = sOut.Substring(1, sOut.Length - 2)
                End If
                Exit Select
            Case Else
                sOut = sDefault
                Exit Select
        End Select

        Return sOut
    End Function

    Public Function ReadInteger(ByVal sSection As String, ByVal sParameter As String, Optional ByVal iDefault As Integer = 0) As Integer
        Dim IntOut As Integer
        Select Case mType
            Case SettingsType.Ini
                Dim iSetting = New Settings.Ini(mPath)
                IntOut = iSetting.ReadInteger(sSection, sParameter, iDefault)
                Exit Select

            Case Else
                IntOut = iDefault
                Exit Select
        End Select

        Return IntOut
    End Function

    Public Function ReadBool(ByVal sSection As String, ByVal sParameter As String, Optional ByVal bDefault As Boolean = False) As Boolean
        Dim bOut As Boolean
        Select Case mType
            Case SettingsType.Ini
                Dim iSetting = New Settings.Ini(mPath)
                ' The Boolean default travels as an integer: CInt(True) is -1 and CInt(False) is
                ' 0, and CBool turns any nonzero result back into True, so a stored 1 or -1 both
                ' read as True.
                bOut = CBool(iSetting.ReadInteger(sSection, sParameter, CInt(bDefault)))
                Exit Select

            Case Else
                bOut = bDefault
                Exit Select
        End Select

        Return bOut
    End Function

    ''' <summary>
    ''' Returns GetSection's result converted on return to a two-dimensional string array; unlike
    ''' the typed reads it ignores SetType and always opens the INI file.
    ''' </summary>
    Public Function ReadSection(ByVal sSection As String) As String(,)
        Dim sOut As Array
        Dim iSec = New Settings.Ini(mPath) With {
            .UniCode = Unicode
        }
        sOut = iSec.GetSection(sSection)


        Return sOut
    End Function

    Public Function ReadSections() As String()
        Dim iSec = New Settings.Ini(mPath) With {
            .UniCode = Unicode
        }
        ' Copying into an ArrayList and calling ToArray(GetType(String)) yields a String();
        ' ToArray throws InvalidCastException if any element is not a String.
        Dim aList As ArrayList = New ArrayList(iSec.GetSections())
        Dim sArray() As String = aList.ToArray(GetType(String))


        Return sArray
    End Function

    ''' <summary>
    ''' Shorthand for reading from the General section; the overload chosen by the default's type
    ''' decides whether the value is read as text or as a Boolean.
    ''' </summary>
    Public Function Setting(ByVal sSetting As String, ByVal sDefault As String) As String
        Return ReadString("General", sSetting, sDefault)
    End Function
    Public Function Setting(ByVal sSetting As String, ByVal bDefault As Boolean) As Boolean
        Return ReadBool("General", sSetting, bDefault)
    End Function

    ''' <summary>
    ''' Overload for check-style controls with a Boolean default and an explicit section; other
    ''' control types are ignored. Exceptions from the read or the property set are caught and
    ''' discarded, and no value is assigned to the result, so the caller gets False.
    ''' </summary>
    Public Function LoadSetting(ByVal sSetting As String, ByVal oControl As Object, ByVal sSection As String, sDefault As Boolean) As Boolean

        Try

            If TypeOf oControl Is CheckBox Then
                Dim cb As CheckBox = oControl
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                Dim cb As DevComponents.DotNetBar.Controls.CheckBoxX = oControl
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is RadioButton Then
                Dim cb As RadioButton = oControl
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Without a default, the String overload runs with an empty default; check-style controls then
    ''' fall back to "0" and read as unchecked.
    ''' </summary>
    Public Function LoadSetting(ByVal sSetting As String, ByVal oControl As Object) As Boolean
        Return LoadSetting(sSetting, oControl, "General", "")
    End Function

    Public Function LoadSetting(ByVal sSetting As String, ByVal oControl As Object, ByVal sDefault As String) As Boolean
        Return LoadSetting(sSetting, oControl, "General", sDefault)
    End Function

    ''' <summary>
    ''' CStr turns the Boolean into "True" or "False", which ReadBool's Boolean parameter converts
    ''' back, so the default survives the trip through the String overload.
    ''' </summary>
    Public Function LoadSetting(ByVal sSetting As String, ByVal oControl As Object, ByVal bDefault As Boolean) As Boolean
        Return LoadSetting(sSetting, oControl, "General", CStr(bDefault))
    End Function


    ''' <summary>
    ''' Main loader: reads the setting under sSection and applies it to the same control property
    ''' that SaveSetting writes, choosing the branch by the control's runtime type. The default is a
    ''' String even for check-style controls; VB converts it to Boolean when it is passed to
    ''' ReadBool.
    ''' </summary>
    Public Function LoadSetting(ByVal sSetting As String, ByVal oControl As Object, ByVal sSection As String, sDefault As String) As Boolean
        ' Arrays of controls are not handled; the function returns False without reading.
        If IsArray(oControl) Then
            Return False
        End If


        Try

            If TypeOf oControl Is Form Then
                Dim f As Form = oControl
                f.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = oControl
                ' A menu item's check state defaults to unchecked here, whatever sDefault holds.
                tsmi.Checked = ReadBool(sSection, sSetting, False)
            ElseIf TypeOf oControl Is Button Then
                Dim b As Button = oControl
                b.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is Label Then
                Dim l As Label = oControl
                l.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is TextBox Then
                Dim tb As TextBox = oControl
                tb.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is CheckBox Then
                Dim cb As CheckBox = oControl
                ' CBool of an empty string throws InvalidCastException, so an empty default is
                ' replaced by "0", which converts to False.
                If sDefault = "" Then
                    sDefault = "0"
                End If
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                Dim cb As DevComponents.DotNetBar.Controls.CheckBoxX = oControl
                If sDefault = "" Then
                    sDefault = "0"
                End If
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is RadioButton Then
                Dim cb As RadioButton = oControl
                If sDefault = "" Then
                    sDefault = "0"
                End If
                cb.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is ComboBox Then
                ' A stored value that matches an item, ignoring case, selects that item; otherwise
                ' the raw text goes into the edit box. Example: with items Red and Blue, a stored
                ' blue selects Blue, while a stored green only sets Text to green.
                Dim s As String = ReadString(sSection, sSetting, sDefault)
                Dim c As ComboBox = oControl
                If Not SelectInCombo(c, s) Then
                    c.Text = ReadString(sSection, sSetting, sDefault)
                End If
            ElseIf TypeOf oControl Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = oControl
                If sDefault = "" Then
                    sDefault = "False"
                End If
                tsmi.Checked = ReadBool(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is FontDialog Then
                Dim fd As FontDialog = oControl
                ' A font is stored as two keys, sSetting.Name and sSetting.Size; a missing key
                ' falls back to Arial and size 7.
                Dim Name As String = ReadString(sSection, sSetting & ".Name", "Arial")
                Dim Size As Integer = ReadInteger(sSection, sSetting & ".Size", 7)
                fd.Font = New Font(Name, Size)
            End If


        Catch ex As Exception

        End Try
    End Function

    Public Function SaveSetting(ByVal sSetting As String, ByVal oControl As Object, Optional ByVal sSection As String = "General") As Boolean
        If IsArray(oControl) Then
            Return False
        End If

        ' Mirror of the String LoadSetting overload: each branch writes the property that overload
        ' restores, under the same key, so a saved value reloads into the same control.
        If TypeOf oControl Is Form Then
            Dim f As Form = oControl
            WriteString(sSection, sSetting, f.Text)
        ElseIf TypeOf oControl Is ToolStripMenuItem Then
            Dim tsmi As ToolStripMenuItem = oControl
            WriteBool(sSection, sSetting, tsmi.Checked)
        ElseIf TypeOf oControl Is Button Then
            Dim b As Button = oControl
            WriteString(sSection, sSetting, b.Text)
        ElseIf TypeOf oControl Is Label Then
            Dim l As Label = oControl
            WriteString(sSection, sSetting, l.Text)
        ElseIf TypeOf oControl Is TextBox Then
            Dim tb As TextBox = oControl
            WriteString(sSection, sSetting, tb.Text)
        ElseIf TypeOf oControl Is ComboBox Then
            Dim c As ComboBox = oControl
            ' A ComboBox is saved by its Text, which LoadSetting then matches against the items to
            ' restore the selection.
            WriteString(sSection, sSetting, c.Text)
        ElseIf TypeOf oControl Is CheckBox Then
            Dim cb As CheckBox = oControl
            WriteBool(sSection, sSetting, cb.Checked)
        ElseIf TypeOf oControl Is DevComponents.DotNetBar.Controls.CheckBoxX Then
            Dim cb As DevComponents.DotNetBar.Controls.CheckBoxX = oControl
            WriteBool(sSection, sSetting, cb.Checked)
        ElseIf TypeOf oControl Is RadioButton Then
            Dim cb As RadioButton = oControl
            WriteBool(sSection, sSetting, cb.Checked)
        ElseIf TypeOf oControl Is Label Then
            Dim l As Label = oControl
            WriteString(sSection, sSetting, l.Text)
        ElseIf TypeOf oControl Is ToolStripMenuItem Then
            Dim tsmi As ToolStripMenuItem = oControl
            WriteBool(sSection, sSetting, tsmi.Checked)
        ElseIf TypeOf oControl Is FontDialog Then
            Dim fd As FontDialog = oControl
            WriteString(sSection, sSetting & ".Name", fd.Font.Name)
            ' CInt rounds the size to a whole number before storing, so an 8.25-point font is
            ' saved as 8 and reloads at 8.
            WriteInteger(sSection, sSetting & ".Size", CInt(fd.Font.Size))
        End If
    End Function

    ''' <summary>
    ''' Loads captions rather than values: the control's visible text is replaced by the string
    ''' under sSetting, and list-like controls get one key per element. Types not named here fall
    ''' through to the String LoadSetting overload, which sets text or state.
    ''' </summary>
    Public Function LoadCaption(ByVal sSetting As String, ByVal oControl As Object, Optional ByVal sSection As String = "General", Optional ByVal sDefault As String = "") As Boolean
        If TypeOf oControl Is TreeView Then
            Dim t As TreeView = oControl
            For Each tn As TreeNode In t.Nodes
                ' Only top-level nodes are visited. Each node uses key sSetting.Item.N by its
                ' index, with its current text as the default, so a missing key leaves it
                ' unchanged.
                tn.Text = ReadString(sSection, sSetting & ".Item." & tn.Index.ToString, tn.Text)
            Next


        ElseIf TypeOf oControl Is ListView Then
            Dim l As ListView = oControl
            For Each ch As ColumnHeader In l.Columns
                ' Column keys have no dot before the index: a setting named lv yields lv.Header0,
                ' lv.Header1 and so on.
                ch.Text = ReadString(sSection, sSetting & ".Header" & ch.Index.ToString, ch.Text)
            Next


        ElseIf TypeOf oControl Is ComboBox Then
            Dim c As ComboBox = oControl
            ' The combo's own text comes from sSetting itself, and each item comes from
            ' sSetting.Item.N with the item's current text as its default.
            c.Text = ReadString(sSection, sSetting, sDefault)
            For i As Integer = 0 To c.Items.Count - 1
                c.Items(i) = ReadString(sSection, sSetting & ".Item." & i.ToString(), c.Items(i).ToString)
            Next
        ElseIf TypeOf oControl Is ToolStripItem Then
            Dim tsi As ToolStripItem = oControl
            tsi.Text = ReadString(sSection, sSetting, sDefault)
        Else
            If TypeOf oControl Is GroupBox Then
                Dim gb As GroupBox = oControl
                gb.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is CheckBox Then
                Dim cb As CheckBox = oControl
                cb.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is RadioButton Then
                Dim cb As RadioButton = oControl
                cb.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is Panel Then
                Dim p As Panel = oControl
                p.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = oControl
                tsmi.Text = ReadString(sSection, sSetting, sDefault)
            ElseIf TypeOf oControl Is TabPage Then
                Dim tp As TabPage = oControl
                tp.Text = ReadString(sSection, sSetting, sDefault)
            Else
                LoadSetting(sSetting, oControl, sSection, sDefault)
            End If
        End If
    End Function

    ''' <summary>
    ''' LoadCaption that also knows DotNetBar's items and panels: an item's text, a panel's title
    ''' and a tab panel's tab caption.
    ''' </summary>
    Public Function LoadCaptionEx(ByVal sSetting As String, ByVal oControl As Object, ByVal sSection As String, ByVal sDefault As String) As Boolean
        ' These members are late-bound on Object, so Text, TitleText and TabItem are resolved at
        ' run time against the DotNetBar types tested here.
        If TypeOf oControl Is DevComponents.DotNetBar.BaseItem Then
            oControl.Text = ReadString(sSection, sSetting, sDefault)
        ElseIf TypeOf oControl Is DevComponents.DotNetBar.ExpandablePanel Then
            oControl.TitleText = ReadString(sSection, sSetting, sDefault)
        ElseIf TypeOf oControl Is DevComponents.DotNetBar.TabControlPanel OrElse TypeOf oControl Is DevComponents.DotNetBar.SuperTabControlPanel Then
            oControl.TabItem.Text = ReadString(sSection, sSetting, sDefault)
        Else
            ' Anything else goes to LoadCaption, whose result is returned; the DotNetBar branches
            ' return True.
            Return LoadCaption(sSetting, oControl, sSection, sDefault)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the caption that LoadCaptionEx reads back.
    ''' </summary>
    Public Function SaveCaption(ByVal sSetting As String, ByVal oControl As Object, ByVal sSection As String) As Boolean
        ' ExpandablePanel keeps its caption in TitleText. For any other object the late-bound Text
        ' property is written, which throws MissingMemberException at run time if the object has
        ' no Text.
        If TypeOf oControl Is DevComponents.DotNetBar.ExpandablePanel Then
            Return WriteString(sSection, sSetting, oControl.TitleText)
        End If
        Return WriteString(sSection, sSetting, oControl.Text)
    End Function

    ''' <summary>
    ''' Compares each item's text and s after upper-casing both, so the match ignores case. The
    ''' first matching item is selected and True is returned; if nothing matches, False is returned
    ''' and the selection is left unchanged.
    ''' </summary>
    Public Shared Function SelectInCombo(ByRef c As ComboBox, ByVal s As String) As Boolean
        For Each o As Object In c.Items
            If o.ToString.ToUpper = s.ToUpper Then
                c.SelectedItem = o
                Return True
            End If
        Next

        Return False
    End Function
End Class

End Namespace
