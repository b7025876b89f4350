''' <summary>
''' Holds the state that Form1 shares: the save folder, the compiled list text and, for each of ten
''' departments, an item count and a text block. Each block begins with a line break and a
''' capitalised heading, and Form1 appends item lines to it.
''' </summary>
Module DefineGlobals
    Public directory As String = "C:\Swift_Grocery_List_Generator\"
    Public GroceryList As String

    ''' <summary>
    ''' A count above zero is what makes compilelist include that department's block.
    ''' </summary>
    Public BakeryL As Integer = 0
    Public DairyL As Integer = 0
    Public DeliL As Integer = 0
    Public DrinksL As Integer = 0
    Public FrozenL As Integer = 0
    Public VeggiesL As Integer = 0
    Public GeneralL As Integer = 0
    Public MeatL As Integer = 0
    Public PharmacyL As Integer = 0
    Public SnacksL As Integer = 0

    Public BakeryList As String = vbCrLf & "BAKERY" & vbCrLf
    Public DairyList As String = vbCrLf & "DAIRY" & vbCrLf
    Public DeliList As String = vbCrLf & "DELI" & vbCrLf
    Public DrinksList As String = vbCrLf & "DRINKS" & vbCrLf
    Public FrozenList As String = vbCrLf & "FROZEN" & vbCrLf
    Public VeggiesList As String = vbCrLf & "FRUITS & VEGETABLES" & vbCrLf
    Public GeneralList As String = vbCrLf & "GENERAL" & vbCrLf
    Public MeatList As String = vbCrLf & "MEAT" & vbCrLf
    Public PharmacyList As String = vbCrLf & "PHARMACY" & vbCrLf
    Public SnacksList As String = vbCrLf & "SNACKS" & vbCrLf

End Module
