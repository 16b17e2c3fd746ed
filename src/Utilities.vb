Imports System.Globalization

Namespace Global.WRDB

    ''' <summary>
    ''' Helpers shared by the program's forms. This is a module in namespace WRDB, so its members are
    ''' found before the project's imports (StringFormat before System.Drawing.StringFormat).
    ''' </summary>
    Public Module Utilities

        Private Const AppTitle As String = "WRDB"

        Public Sub ErrorMsg(ByVal Msg As String, ByVal ex As Exception)
            Dim s As String = Msg
            ' With an empty Msg only the exception text is shown; otherwise a blank line separates
            ' the two.
            If ex IsNot Nothing Then s &= IIf(s = "", "", vbCrLf & vbCrLf) & ex.Message
            MessageBox.Show(s, AppTitle & " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>Shows a warning; with YesNo it asks and returns True for Yes.</summary>
        Public Function WarningMsg(ByVal Msg As String, Optional ByVal Details As String = "", Optional ByVal ex As Exception = Nothing, Optional ByVal YesNo As Boolean = False, Optional ByVal Title As String = AppTitle & " Warning") As Boolean
            If Details <> "" Then Msg &= vbCrLf & vbCrLf & Details
            If ex IsNot Nothing Then Msg &= vbCrLf & vbCrLf & ex.Message
            Dim result As DialogResult = MessageBox.Show(Msg, Title, IIf(YesNo, MessageBoxButtons.YesNo, MessageBoxButtons.OK), MessageBoxIcon.Warning)
            ' OK also counts as True, so without YesNo the result is True when the user clicks OK.
            ' In a YesNo box only No gives False.
            Return result = DialogResult.Yes OrElse result = DialogResult.OK
        End Function

        Public Function WarningMsgFmt(ByVal Format As String, ByVal ParamArray Args() As Object) As Boolean
            ' String.Format throws FormatException if Format refers to more arguments than Args
            ' holds.
            Return WarningMsg(String.Format(Format, Args))
        End Function

        ''' <summary>Returns Value, or Default when Value is Nothing or DBNull.</summary>
        Public Function TestNull(ByVal Value As Object, ByVal [Default] As Object) As Object
            ' IsDBNull covers values read from database fields, so TestNull(DBNull.Value, "")
            ' gives "".
            If Value Is Nothing OrElse IsDBNull(Value) Then Return [Default]
            Return Value
        End Function

        ''' <summary>
        ''' String.Format, then the escapes \t (tab) and \\ (one backslash) are turned into their
        ''' characters, so arguments holding a backslash must double it.
        ''' </summary>
        Public Function StringFormat(ByVal Format As String, ByVal ParamArray Args() As Object) As String
            Dim s As String = String.Format(Format, Args)
            Dim sb As New Text.StringBuilder(s.Length)
            Dim i As Integer = 0
            ' Scans the text after formatting, so escapes can come from the format or from the
            ' arguments. Format "{0}\t{1}" with "a" and "b" gives "a", a tab, "b". An argument
            ' "C:\temp" becomes "C:", a tab, then "emp". Other pairs such as "\n", and a trailing
            ' lone backslash, are copied unchanged.
            While i < s.Length
                If s(i) = "\"c AndAlso i + 1 < s.Length AndAlso (s(i + 1) = "t"c OrElse s(i + 1) = "\"c) Then
                    sb.Append(IIf(s(i + 1) = "t"c, vbTab, "\"))
                    ' Both characters are consumed, so "\\t" yields a backslash followed by a
                    ' literal t rather than a tab.
                    i += 2
                Else
                    sb.Append(s(i))
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function

        Public Function MyDateFormat() As String
            ' Follows the current culture, for example "M/d/yyyy" under en-US.
            Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        End Function

        Public Function Max(ByVal Date1 As Date, ByVal Date2 As Date) As Date
            ' IIf returns Object, which is converted back to Date. When the dates are equal, Date2
            ' is returned.
            Return IIf(Date1 > Date2, Date1, Date2)
        End Function

        Public Sub GetWindowPos(ByVal AppName As String, ByVal Form As Form)
            Dim w As Integer = CInt(GetSetting(AppName, Form.Name, "Width", "0"))
            ' A missing or zero width means nothing was saved, so the designer's position is kept.
            If w <= 0 Then Exit Sub
            Form.StartPosition = FormStartPosition.Manual
            ' Left and Top default to 0 and Height to the form's current height. A non-numeric
            ' saved value makes CInt throw.
            Form.Bounds = New Rectangle(CInt(GetSetting(AppName, Form.Name, "Left", "0")), CInt(GetSetting(AppName, Form.Name, "Top", "0")),
                                        w, CInt(GetSetting(AppName, Form.Name, "Height", CStr(Form.Height))))
        End Sub

        Public Sub SaveWindowPos(ByVal AppName As String, ByVal Form As Form)
            ' Skipped when the form is minimized or maximized, so the saved bounds are always
            ' those of the normal window.
            If Form.WindowState <> FormWindowState.Normal Then Exit Sub
            SaveSetting(AppName, Form.Name, "Left", Form.Left)
            SaveSetting(AppName, Form.Name, "Top", Form.Top)
            SaveSetting(AppName, Form.Name, "Width", Form.Width)
            SaveSetting(AppName, Form.Name, "Height", Form.Height)
        End Sub

        Private Iterator Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
            For Each c As Control In Parent.Controls
                ' Controls without a name are not yielded, since their values could not be keyed,
                ' but their children are still visited. The walk is depth first, with each parent
                ' before its children.
                If c.Name <> "" Then Yield c
                For Each child As Control In AllControls(c)
                    Yield child
                Next
            Next
        End Function

        ''' <summary>
        ''' Restores the values of the form's text, check, date, combo and list boxes saved by
        ''' SaveControlValues, each under its control name.
        ''' </summary>
        Public Sub GetControlValues(ByVal AppName As String, ByVal Form As Form)
            For Each c As Control In AllControls(Form)
                Dim value As String = GetSetting(AppName, Form.Name, c.Name, Nothing)
                ' A Nothing default marks a control that has no saved value, and that control
                ' keeps its current value.
                If value Is Nothing Then Continue For
                If TypeOf c Is CheckBox Then
                    ' CBool reads the "True" or "False" text that SaveControlValues writes.
                    CType(c, CheckBox).Checked = CBool(value)
                ElseIf TypeOf c Is DateTimePicker Then
                    ' Parsed with the invariant culture to match the "s" pattern that
                    ' SaveControlValues writes.
                    CType(c, DateTimePicker).Value = Date.Parse(value, CultureInfo.InvariantCulture)
                ElseIf TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is ListBox Then
                    c.Text = value
                End If
            Next
        End Sub

        Public Sub SaveControlValues(ByVal AppName As String, ByVal Form As Form)
            For Each c As Control In AllControls(Form)
                If TypeOf c Is CheckBox Then
                    SaveSetting(AppName, Form.Name, c.Name, CType(c, CheckBox).Checked.ToString)
                ElseIf TypeOf c Is DateTimePicker Then
                    ' "s" writes the sortable yyyy-MM-ddTHH:mm:ss form, which does not depend on
                    ' the user's culture.
                    SaveSetting(AppName, Form.Name, c.Name, CType(c, DateTimePicker).Value.ToString("s", CultureInfo.InvariantCulture))
                ElseIf TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is ListBox Then
                    ' For combo and list boxes only the Text is saved, not the list of items.
                    SaveSetting(AppName, Form.Name, c.Name, c.Text)
                End If
            Next
        End Sub

    End Module

End Namespace
