Imports System.IO
Imports System.Windows.Forms
Imports Mono.Data.Sqlite
Imports Xunit

' Each job run as the program joins it: from MainMenu's items into the backup window, with its
' message boxes and dialogs answered in turn. Every test starts from a fresh data file.
Public Class JobTests
    Implements IDisposable

    Private ReadOnly dir As String = Application.StartupPath
    Private ReadOnly data As String = Path.Combine(dir, "Account-1819.mdb")
    ''' <summary>
    ''' The date is turned into text by the current culture before slashes become dashes, so a date
    ''' written 3/15/2019 gives Account-1819_3-15-2019.mdb.
    ''' </summary>
    Private ReadOnly backupName As String = "Account-1819_" + Replace(Now.Date, "/", "-") + ".mdb"
    Private ReadOnly saved As String = Path.Combine(dir, "DataBackup", backupName)
    Private ReadOnly other As String = Path.Combine(Path.GetTempPath(), "ValleZo.Tests")
    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, which ends the form's ShowDialog call with
    ''' that answer.
    ''' </summary>
    Private ReadOnly OK As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    Private ReadOnly Cancel As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel
    ''' <summary>
    ''' Clicks the form's first button whose text contains "Open", so a file dialog accepts the file
    ''' name set on it beforehand.
    ''' </summary>
    Private ReadOnly Open As Action(Of Form) = Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text.Contains("Open")).PerformClick()

    ''' <summary>
    ''' Removes both backup folders and rebuilds the data file from the Account-1819.sql script, so
    ''' every test starts from the same tables; one Sql call runs every statement of the script.
    ''' </summary>
    Public Sub New()
        For Each d In {Path.Combine(dir, "DataBackup"), other}
            If Directory.Exists(d) Then Directory.Delete(d, True)
        Next
        Directory.CreateDirectory(other)
        File.Delete(data)
        Sql(File.ReadAllText(Path.Combine(dir, "Account-1819.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form list is copied first because disposing a form removes it from OpenForms while
        ' the loop runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row from the data file or from the given file; SQLite
    ''' counts come back as Long (0L) and sums as Double (12.0).
    ''' </summary>
    Private Function Sql(ByVal text As String, Optional ByVal file As String = Nothing) As Object
        Using c As New SqliteConnection("Data Source=" + If(file, data))
            c.Open()
            Return New SqliteCommand(text, c).ExecuteScalar()
        End Using
    End Function

    Private Function Window(ByVal newYear As Boolean) As backup
        Dim m As New MainMenu
        m.Show()
        If newYear Then m.NewYearMenu.PerformClick() Else m.BackupMenu.PerformClick()
        ' Single holds because Dispose closes every form after each test, so only this test's
        ' backup window is open.
        Return Application.OpenForms.OfType(Of backup).Single()
    End Function

    ' Clicks the button, answers each modal window that opens in turn, and returns their texts.
    Private Function Click(ByVal button As Button, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso Not answered.Contains(x))
                               ' Once every answer is used, further modal forms are left open, and
                               ' the click would not return.
                               If f Is Nothing OrElse answered.Count = answers.Length Then Return
                               answered.Add(f)
                               Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               ' Message boxes keep their text in the private msgbox_text field;
                               ' any other dialog is recorded by its title.
                               seen.Add(If(text Is Nothing, f.Text, text.GetValue(f)))
                               answers(answered.Count - 1)(f)
                           End Sub
        t.Start()
        button.PerformClick()
        t.Stop()
        Return seen
    End Function

    <Fact>
    Public Sub MenuItemsOpenTheWindowWithTheNewYearButtonsOnlyFromTheSecond()
        Dim w = Window(False)
        Assert.True(w.Visible)
        Assert.False(w.Button1.Visible Or w.Button4.Visible)
        ' Button3 disposes the window, so the next Window call finds a single new one.
        w.Button3.PerformClick()
        Assert.True(w.IsDisposed)
        w = Window(True)
        Assert.True(w.Button1.Visible And w.Button1.Enabled And w.Button4.Visible)
        Assert.False(w.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub WindowShowsTodayAndTheBusinessYearFromApril()
        Dim w = Window(False)
        ' The business year starts in April: in March 2019 the fields show 2018 and 2019, and in
        ' April 2019 they show 2019 and 2020.
        Dim start = If(Now.Month >= 4, Now.Year, Now.Year - 1)
        Assert.Equal(CStr(Now.Date), w.l1.Text)
        Assert.Equal({CStr(start), CStr(start + 1)}, {w.y1.Text, w.y2.Text})
    End Sub

    <Fact>
    Public Sub OpeningBalanceIsCarriedOverOnceForANewPeriod()
        Sql("insert into stock values(5, 0); insert into stock values(7, 1)")
        Dim w = Window(True)
        Dim period = w.y1.Text + "-" + w.y2.Text
        Assert.Equal({" Confirm Stock Table Updation.", " Database Updated."}, Click(w.Button1, OK, OK))
        Assert.True(w.Button4.Enabled)
        ' Only rows with quantities 5 and 7 are present, so after the first run the open balances
        ' sum to 12.
        Assert.Equal(0L, Sql("select count(*) from stock where open_bal <> quantity"))
        Sql("update stock set quantity = 9")
        Assert.Equal({" Confirm Stock Table Updation.", " The Business Year is Upto Date.", " Database Updated."}, Click(w.Button1, OK, OK, OK))
        Assert.Equal(1L, Sql("select count(*) from busi_year where period = '" + period + "' and status = 'Yes'"))
        Assert.Equal(12.0, Sql("select sum(open_bal) from stock"))
    End Sub

    <Fact>
    Public Sub EmptyYearFieldChangesNothing()
        Dim w = Window(True)
        ' With an empty year field, only the error message appears, no period row is written, and
        ' Button4 stays disabled.
        w.y1.Text = ""
        Assert.Equal({" Wrong Business Year "}, Click(w.Button1, OK))
        Assert.Equal(0L, Sql("select count(*) from busi_year"))
        Assert.False(w.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteRecordsEmptiesTheFourTablesAndClosesTheWindow()
        Sql("insert into stock values(5, 0); insert into Issue_Item values(1); insert into Issue_Master values(1); insert into Purchase_Item values(1); insert into Purchase_Master values(1)")
        Dim w = Window(True)
        ' The carry-over runs first because only it enables Button4.
        Click(w.Button1, OK, OK)
        ' Skip(1) drops the confirmation text and keeps the final message; the stock row remains
        ' while the other four tables are emptied.
        Assert.Equal({"DataBase is Ready for New Business Year."}, Click(w.Button4, OK, OK).Skip(1))
        Assert.Equal(0L, Sql("select (select count(*) from Issue_Item) + (select count(*) from Issue_Master) + (select count(*) from Purchase_Item) + (select count(*) from Purchase_Master)"))
        Assert.Equal(1L, Sql("select count(*) from stock"))
        Assert.True(w.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveCopiesTheDataFileToDataBackupAndThePickedFolder()
        Sql("insert into stock values(5, 0)")
        Dim w = Window(False)
        ' The folder dialog, once answered OK, returns this temporary folder as the second copy's
        ' target.
        w.fd1.SelectedPath = other
        Dim copy = Path.Combine(other, backupName)
        Assert.Equal("Successfully BackUp Completed. Backup File=" + other + "\" + backupName, Click(w.backups, OK, OK, OK).Last())
        Assert.Equal(File.ReadAllBytes(data), File.ReadAllBytes(saved))
        Assert.Equal(File.ReadAllBytes(data), File.ReadAllBytes(copy))
    End Sub

    <Fact>
    Public Sub RestoreReplacesTheDataFileAndKeepsTheOldOneUnlessCancelled()
        Dim picked = Path.Combine(other, "picked.mdb")
        File.Copy(data, picked)
        ' The extra stock row makes the picked file's bytes differ from the data file's.
        Sql("insert into stock values(5, 0)", picked)
        Dim old = File.ReadAllBytes(data)
        Dim w = Window(False)
        w.OpenFileDialog1.FileName = picked
        ' Cancelling after choosing the file leaves the data file untouched.
        Click(w.restores, Open, Cancel)
        Assert.Equal(old, File.ReadAllBytes(data))
        Assert.Equal("Successfully Restore Completed. Restore From=" + picked, Click(w.restores, Open, OK, OK).Last())
        Assert.Equal(File.ReadAllBytes(picked), File.ReadAllBytes(data))
        ' The replaced data file is saved into DataBackup under today's backup name first.
        Assert.Equal(old, File.ReadAllBytes(saved))
    End Sub
End Class
