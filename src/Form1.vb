' Builds a grocery list grouped by department in a Windows form and keeps it in a text file. An
' item typed into TextBox2 is filed under the department picked in ListBox1: that department's
' count in DefineGlobals goes up and a "*"-prefixed line is appended to its block. Then
' compilelist joins the blocks that have items into GroceryList and shows it in TextBox1. Button1
' writes the ten counts, GroceryList and the ten blocks to grocerylist.txt, and OpenFile reads
' them back in that same order on load and from Button4. Button3 resets the shared state, and
' Button2 prints TextBox1.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Rebuilds the whole list from the shared state on every call, so it runs after each add and
    ''' after loading; headings come out in a fixed order, and any department whose count is zero is
    ''' skipped.
    ''' </summary>
    Sub compilelist()
        GroceryList = " GROCERY LIST"
        GroceryList = GroceryList & vbCrLf

        ' For example, with BakeryL 0 and DairyL 2 holding milk and eggs, the result is " GROCERY
        ' LIST", a blank line, "DAIRY", "*milk" and "*eggs", each line ended by vbCrLf.
        If BakeryL > 0 Then
            GroceryList = GroceryList & BakeryList
        End If

        If DairyL > 0 Then
            GroceryList = GroceryList & DairyList
        End If

        If DeliL > 0 Then
            GroceryList = GroceryList & DeliList
        End If

        If DrinksL > 0 Then
            GroceryList = GroceryList & DrinksList
        End If

        If FrozenL > 0 Then
            GroceryList = GroceryList & FrozenList
        End If

        If VeggiesL > 0 Then
            GroceryList = GroceryList & VeggiesList
        End If

        If GeneralL > 0 Then
            GroceryList = GroceryList & GeneralList
        End If

        If MeatL > 0 Then
            GroceryList = GroceryList & MeatList
        End If

        If PharmacyL > 0 Then
            GroceryList = GroceryList & PharmacyList
        End If

        If SnacksL > 0 Then
            GroceryList = GroceryList & SnacksList
        End If

        ' A block read from an older file can start with extra line breaks; this single pass turns
        ' each run of three breaks into two, keeping one blank line before each heading.
        GroceryList = GroceryList.Replace(vbCrLf & vbCrLf & vbCrLf, vbCrLf & vbCrLf)

        ' TextBox1 is what the user sees and what Button2 prints.
        TextBox1.Text = GroceryList

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
            If String.IsNullOrEmpty(TextBox1.Text) Then
                MessageBox.Show("There is nothing to print out!")
            Else
                ' The dialog is tied to PrintDocument1 and starts from its settings; on OK the
                ' chosen settings are copied back before Print raises PrintPage.
                PrintDialog1.Document = PrintDocument1
                PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
                PrintDialog1.AllowSomePages = True

                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocument1.Print()
                End If
            End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All of TextBox1's text is drawn in one call at offset 80,80; HasMorePages is left at its
        ' default False, so the job has one page.
        Dim FontToPrint As New Font("Courier New", 9)

        e.Graphics.DrawString(TextBox1.Text, FontToPrint, Brushes.Black, 80, 80)
        ' The font is disposed here because a new one is created each time a page is printed.
        FontToPrint.Dispose()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim myString As String = "http://www.listmaker.example"
        ' Opens the address with whatever program the system associates with it.
        System.Diagnostics.Process.Start(myString)
    End Sub

    ''' <summary>
    ''' Picking a department adds the typed item to it. The selection stays, so picking the same
    ''' department again raises no event until TextBox2_GotFocus clears it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim GroceryItem As String
        Dim DeptString As String

        ' The check is on the trimmed text, so spaces alone add nothing.
        If String.IsNullOrEmpty(Trim(TextBox2.Text)) Then
            ' Setting -1 raises this handler once more; the text is still empty, so it comes back
            ' here, and because the index is already -1 no further event follows.
            ListBox1.SelectedIndex = -1 'RESET LISTBOX
        Else

            'Get items on the list
            GroceryItem = TextBox2.Text

            'Trim spaces frm beg or end of string
            GroceryItem = Trim(GroceryItem)

            'DETERMINE WHICH DEPARTMENT AND ADD ITEMS ACCORDINGLY
            DeptString = ListBox1.Text
            ' Case labels must match the ListBox1 item text exactly; a selection matching none
            ' adds nothing, though TextBox2 is still cleared below. The same ten departments recur
            ' in DefineGlobals, compilelist, Button3_Click and the save and load order.
            Select Case DeptString
                Case "Bakery"
                    BakeryL = BakeryL + 1
                    ' Each item line begins with "*" and ends with vbCrLf, and OpenFile's search
                    ' for a "}" at the start of a line depends on both.
                    BakeryList = BakeryList & "*" & GroceryItem & vbCrLf

                Case "Dairy"
                    DairyL = DairyL + 1
                    DairyList = DairyList & "*" & GroceryItem & vbCrLf

                Case "Deli"
                    DeliL = DeliL + 1
                    DeliList = DeliList & "*" & GroceryItem & vbCrLf

                Case "Drinks"
                    DrinksL = DrinksL + 1
                    DrinksList = DrinksList & "*" & GroceryItem & vbCrLf

                Case "Frozen"
                    FrozenL = FrozenL + 1
                    FrozenList = FrozenList & "*" & GroceryItem & vbCrLf

                Case "Fruits & Vegetables"
                    VeggiesL = VeggiesL + 1
                    VeggiesList = VeggiesList & "*" & GroceryItem & vbCrLf

                Case "General"
                    GeneralL = GeneralL + 1
                    GeneralList = GeneralList & "*" & GroceryItem & vbCrLf

                Case "Meat"
                    MeatL = MeatL + 1
                    MeatList = MeatList & "*" & GroceryItem & vbCrLf

                Case "Pharmacy"
                    PharmacyL = PharmacyL + 1
                    PharmacyList = PharmacyList & "*" & GroceryItem & vbCrLf

                Case "Snacks"
                    SnacksL = SnacksL + 1
                    SnacksList = SnacksList & "*" & GroceryItem & vbCrLf
            End Select

            ' Clearing TextBox2 readies it for the next item, and compilelist then refreshes
            ' TextBox1 straight away.
            TextBox2.Text = ""
            compilelist()
        End If

    End Sub

    ''' <summary>
    ''' Runs on GotFocus; clearing the selection lets the next pick of the same
    ''' department raise ListBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        ListBox1.SelectedIndex = -1
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Resets the display, counts and blocks to the values DefineGlobals starts with; the file
        ' is untouched until Button1 saves, so Button4 can still bring back the saved list.
        TextBox1.Text = ""

        BakeryL = 0
        DairyL = 0
        DeliL = 0
        DrinksL = 0
        FrozenL = 0
        VeggiesL = 0
        GeneralL = 0
        MeatL = 0
        PharmacyL = 0
        SnacksL = 0

        ' GroceryList becomes empty rather than the heading, and compilelist rebuilds it at the
        ' next add.
        GroceryList = ""

        ' These heading strings must stay identical to the initial values in DefineGlobals, or a
        ' cleared list will differ from a fresh start.
        BakeryList = vbCrLf & "BAKERY" & vbCrLf
        DairyList = vbCrLf & "DAIRY" & vbCrLf
        DeliList = vbCrLf & "DELI" & vbCrLf
        DrinksList = vbCrLf & "DRINKS" & vbCrLf
        FrozenList = vbCrLf & "FROZEN" & vbCrLf
        VeggiesList = vbCrLf & "FRUITS & VEGETABLES" & vbCrLf
        GeneralList = vbCrLf & "GENERAL" & vbCrLf
        MeatList = vbCrLf & "MEAT" & vbCrLf
        PharmacyList = vbCrLf & "PHARMACY" & vbCrLf
        SnacksList = vbCrLf & "SNACKS" & vbCrLf


    End Sub

    ''' <summary>
    ''' Writes ten counts, GroceryList, then ten blocks, each ended by "}" and a line break, in the
    ''' order OpenFile reads them. Every line of a block ends with a line break, so each block's "}"
    ''' starts a line, which an item's "}" never does.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' This is the same path OpenFile reads, and the folder is created in Form1_Load.
        Dim file_name As String = directory & "grocerylist.txt"
        ' Each count becomes its digits plus "}" and a line break; one bread in Bakery, for
        ' example, starts the file with "1}" and vbCrLf.
        Dim text_to_write As String = BakeryL & "}" & vbCrLf
        text_to_write = text_to_write & DairyL & "}" & vbCrLf
        text_to_write = text_to_write & DeliL & "}" & vbCrLf
        text_to_write = text_to_write & DrinksL & "}" & vbCrLf
        text_to_write = text_to_write & FrozenL & "}" & vbCrLf
        text_to_write = text_to_write & VeggiesL & "}" & vbCrLf
        text_to_write = text_to_write & GeneralL & "}" & vbCrLf
        text_to_write = text_to_write & MeatL & "}" & vbCrLf
        text_to_write = text_to_write & PharmacyL & "}" & vbCrLf
        text_to_write = text_to_write & SnacksL & "}" & vbCrLf

        ' GroceryList ends with a line break or holds no text, so its "}" lands at the start of a
        ' line just as the blocks' do.
        text_to_write = text_to_write & GroceryList & "}" & vbCrLf
        text_to_write = text_to_write & BakeryList & "}" & vbCrLf
        text_to_write = text_to_write & DairyList & "}" & vbCrLf
        text_to_write = text_to_write & DeliList & "}" & vbCrLf
        text_to_write = text_to_write & DrinksList & "}" & vbCrLf
        text_to_write = text_to_write & FrozenList & "}" & vbCrLf
        text_to_write = text_to_write & VeggiesList & "}" & vbCrLf
        text_to_write = text_to_write & GeneralList & "}" & vbCrLf
        text_to_write = text_to_write & MeatList & "}" & vbCrLf
        text_to_write = text_to_write & PharmacyList & "}" & vbCrLf
        text_to_write = text_to_write & SnacksList & "}" & vbCrLf

        ' Deleting first means the append flag on WriteAllText below still yields a file holding
        ' only this save.
        If My.Computer.FileSystem.FileExists(file_name) Then
            My.Computer.FileSystem.DeleteFile(file_name)
        End If

        My.Computer.FileSystem.WriteAllText(file_name, text_to_write, True)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'INITIALIZE to Default listbox option
        TextBox2.Text = ""

        WebBrowser1.Navigate("http://www.listmaker.example/grocerylistamazon.html")


        ' The folder must exist before Button1 saves into it; OpenFile itself just returns when
        ' the file is absent.
        If Not System.IO.Directory.Exists(directory) Then
            'Create new.
            System.IO.Directory.CreateDirectory(directory)
        End If

        ' Restores the last saved list, if there is one, and shows it.
        OpenFile()

    End Sub

    ''' <summary>
    ''' Reads fields in the order Button1_Click writes them; a text field ends at the first "}" that
    ''' starts a line. A count field with no "}" makes IndexOf return -1 and Substring throw.
    ''' </summary>
    Private Sub OpenFile()
        Dim file_name As String = directory & "grocerylist.txt"
        ' With no saved file, all the shared values keep their initial DefineGlobals values.
        If Not My.Computer.FileSystem.FileExists(file_name) Then
            Exit Sub
        End If
        Dim text_read As String = My.Computer.FileSystem.ReadAllText(file_name)
        ' Count fields split on the first "}": for text starting "1}" vbCrLf "0}", after is "1"
        ' and the remainder starts with vbCrLf & "0}", so the next count is read as vbCrLf & "0".
        Dim endofstring As Integer = text_read.IndexOf("}")
        Dim after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        ' Assigning the string to the Integer field converts it implicitly; from the second count
        ' on, the string carries the line break left before the digits.
        BakeryL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        DairyL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        DeliL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        DrinksL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        FrozenL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        VeggiesL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        GeneralL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        MeatL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        PharmacyL = after

        endofstring = text_read.IndexOf("}")
        after = text_read.Substring(0, endofstring)
        endofstring += 1
        text_read = text_read.Substring(endofstring)
        SnacksL = after

        ' The first text field also takes in the vbCrLf left after SnacksL's "}", so GroceryList
        ' comes back with an extra leading line break.
        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        GroceryList = after

        ' IndexOf finds the vbLf before the line-initial "}", and +1 points at the "}". For vbCrLf
        ' "BAKERY" vbCrLf "*bread" vbCrLf "}" vbCrLf, the vbLf is at 17, so after is the first 18
        ' characters and the rest starts at 21.
        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        ' Text fields skip the "}" and its line break, so the next block starts as it was saved.
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        BakeryList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        DairyList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        DeliList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        DrinksList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        FrozenList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        VeggiesList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        GeneralList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        MeatList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        PharmacyList = after

        endofstring = text_read.IndexOf(vbLf & "}") + 1
        after = text_read.Substring(0, endofstring)
        endofstring += 3
        text_read = text_read.Substring(endofstring)
        SnacksList = after

        ' Rebuilds GroceryList from the loaded counts and blocks and shows it, so the saved
        ' GroceryList text is not what ends up displayed.
        compilelist()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Reloading replaces the in-memory lists with the saved ones, so items added since the
        ' last Button1 save are dropped.
        OpenFile()
    End Sub
End Class
