' Fills a two-column ListView with localized labels and values for one contact, so iIDKontakt must
' be assigned before Nacist fetches that contact's info.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System

Public Class Pohledavky_Prehled
    ''' <summary>
    ''' Stays -1 until a caller assigns it, and Nacist queries with whatever value is here.
    ''' </summary>
    Public iIDKontakt As Integer = -1

    Public Sub New()
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Nacist()
        ' Rows are appended without clearing, so each call adds another full set.
        Dim item As ListViewItem
        Dim Info As CoreOld.structure_POHLEDAVKY_InfoZakaznika

        Info = MdCore.df.POHLEDAVKY_InfoZakaznika(iIDKontakt)

        ' Adding placeholder subitem "1" makes SubItems(1) exist, and the first three rows then
        ' overwrite it with counts from Info.
        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3012>"))
        item.SubItems.Add("1")
        item.SubItems(1).Text = Info.PocetBaliku

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3013>"))
        item.SubItems.Add("1")
        item.SubItems(1).Text = Info.PocetBalikuNeVyresenych


        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3014>"))
        item.SubItems.Add("1")
        item.SubItems(1).Text = Info.PocetBalikuVyresenych

        ' From this row on, the placeholder "1" stays as the shown value, since nothing is read
        ' from Info.
        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3015>"))
        item.SubItems.Add("1")

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3016>"))
        item.SubItems.Add("1")

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3017>"))
        item.SubItems.Add("1")

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3018>"))
        item.SubItems.Add("1")

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3019>"))
        item.SubItems.Add("1")

        item = Me.ListView1.Items.Add(Translator.LocalizedStringByKey("<LS:3020>"))
        item.SubItems.Add("1")

    End Sub
End Class
