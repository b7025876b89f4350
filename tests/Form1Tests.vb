Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Swift_Grocery_List_Generator
Imports Xunit

Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly forms As New List(Of Form1)
    Private ReadOnly form As Form1

    Public Sub New()
        ' Set before any Form1 is created; the trailing separator is needed because file names are
        ' appended straight onto this value, as SavedText does.
        DefineGlobals.directory = folder & Path.DirectorySeparatorChar
        form = ShowForm()
        ' Reset starts every test from an empty display, so earlier saves or leftovers in the form
        ' do not leak into the assertions.
        form.Button3.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms opened during a test are tracked here as well, so all of them are disposed before
        ' the folder they read from is deleted.
        forms.ForEach(Sub(shown) shown.Dispose())
        Directory.Delete(folder, True)
    End Sub

    Private Function ShowForm() As Form1
        Dim shown As New Form1()
        forms.Add(shown)
        shown.Show()
        Return shown
    End Function

    Private Sub Add(item As String, department As String)
        ' Selecting a department is what adds the typed item, so clearing the selection first
        ' makes the next pick count as a change even when it repeats the last department, as milk
        ' then eggs under Dairy does.
        form.ListBox1.SelectedIndex = -1
        form.TextBox2.Text = item
        form.ListBox1.SelectedIndex = form.ListBox1.Items.IndexOf(department)
    End Sub

    Private ReadOnly Property SavedText As String
        Get
            Return File.ReadAllText(DefineGlobals.directory & "grocerylist.txt")
        End Get
    End Property

    ' Presses the button and closes each box it opens, returning their kinds and messages.
    Private Function BoxesOpenedBy(button As Button) As List(Of String)
        Dim opened As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread while the modal box runs its own message
        ' loop, which is what lets it close the box that PerformClick is blocked on.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(open) Not TypeOf open Is Form1).ToList()
                    ' When the box type has no such private field, only its type name is recorded.
                    Dim message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    opened.Add(box.GetType().Name & ": " & If(message Is Nothing, "", message.GetValue(box)))
                    box.Close()
                Next
            End Sub
        timer.Start()
        button.PerformClick()
        ' Disposed once the click returns so it cannot fire during later tests.
        timer.Dispose()
        Return opened
    End Function

    <Fact>
    Public Sub StartCreatesTheFolderAndShowsTheSavedList()
        Assert.True(Directory.Exists(folder))
        Add("milk", "Dairy")
        form.Button1.PerformClick()
        Dim saved = form.TextBox1.Text
        form.Button3.PerformClick()

        ' A fresh form loads the saved list at startup even though reset has just emptied the
        ' first one.
        Assert.Equal(saved, ShowForm().TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AddingPutsTheTrimmedItemUnderItsDepartmentInFixedOrder()
        Add("milk", "Dairy")
        Add("  bread ", "Bakery")
        ' Bakery comes before Dairy although it was added second, and the spaces around bread are
        ' gone.
        Assert.Equal(" GROCERY LIST" & vbCrLf & vbCrLf & "BAKERY" & vbCrLf & "*bread" & vbCrLf &
                     vbCrLf & "DAIRY" & vbCrLf & "*milk" & vbCrLf, form.TextBox1.Text)

        Dim before = form.TextBox1.Text
        Add("", "Deli")
        ' An empty item adds nothing, and the department selection falls back to none.
        Assert.Equal(-1, form.ListBox1.SelectedIndex)
        Assert.Equal(before, form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheListAndASecondSaveReplacesTheFirst()
        Add("milk", "Dairy")
        form.Button1.PerformClick()
        ' The leading count lines go from 1 to 2 below as a second Dairy item is added, and the
        ' displayed text is stored closed by "}".
        Assert.StartsWith("0}" & vbCrLf & "1}" & vbCrLf & "0}", SavedText)
        Assert.Contains(form.TextBox1.Text & "}", SavedText)

        Add("eggs", "Dairy")
        form.Button1.PerformClick()
        Assert.StartsWith("0}" & vbCrLf & "2}" & vbCrLf & "0}", SavedText)
        Assert.Contains(form.TextBox1.Text & "}", SavedText)
        ' Counts occurrences as pieces minus one; a second save appended to the first would leave
        ' more copies of milk.
        Assert.Equal(2, SavedText.Split({"*milk"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub OpenReplacesTheCurrentEntriesWithTheSavedOnes()
        Add("milk", "Dairy")
        Dim shown = form.TextBox1.Text
        ' Nothing has been saved in this folder yet, and opening leaves the display as it was.
        form.Button4.PerformClick()
        Assert.Equal(shown, form.TextBox1.Text)

        ' The item holds the same "}" the file uses to end its values, yet it still comes back
        ' unchanged after saving and opening.
        Add("jam}", "Bakery")
        form.Button1.PerformClick()
        Dim saved = form.TextBox1.Text
        Dim savedFile = SavedText
        form.Button3.PerformClick()
        Add("bread", "Bakery")
        form.Button4.PerformClick()
        Assert.Equal(saved, form.TextBox1.Text)

        ' Saving and opening again changes neither the file nor the display.
        form.Button1.PerformClick()
        Assert.Equal(savedFile, SavedText)
        form.Button4.PerformClick()
        Assert.Equal(saved, form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ResetEmptiesTheListButKeepsTheSavedFile()
        Add("bread", "Bakery")
        Add("milk", "Dairy")
        form.Button1.PerformClick()
        Dim saved = SavedText
        form.Button3.PerformClick()
        Assert.Equal("", form.TextBox1.Text)
        Assert.Equal(saved, SavedText)

        Add("eggs", "Dairy")
        Assert.Equal(" GROCERY LIST" & vbCrLf & vbCrLf & "DAIRY" & vbCrLf & "*eggs" & vbCrLf, form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub PrintingAnEmptyListShowsAMessageAndNoPrintDialog()
        Assert.Equal({"MessageBoxForm: There is nothing to print out!"}, BoxesOpenedBy(form.Button2))
    End Sub

    <Fact>
    Public Sub PrintPageDrawsTheListOnOnePage()
        Add("milk", "Dairy")
        Dim postscript = Path.Combine(folder, "list.ps")
        ' The standard controller prints without a progress dialog, and the file target turns the
        ' page into PostScript that can be read back.
        form.PrintDocument1.PrintController = New StandardPrintController()
        form.PrintDocument1.PrinterSettings.PrintToFile = True
        form.PrintDocument1.PrinterSettings.PrintFileName = postscript
        form.PrintDocument1.Print()

        Dim lines = File.ReadAllLines(postscript)
        Assert.Contains("%%Pages: 1", lines)
        ' The four bounding box numbers are two corners; the lower left must lie below and left of
        ' the upper right for the page to have drawn content.
        Dim box = lines.First(Function(line) line.StartsWith("%%BoundingBox:")).Split(" "c).Skip(1).Select(AddressOf Integer.Parse).ToArray()
        Assert.True(box(0) < box(2) AndAlso box(1) < box(3), String.Join(" ", box))
    End Sub
End Class
