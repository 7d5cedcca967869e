' My.Resources of Core: the images the code names (My.Resources.X / My.Resources.Resources.X).
' The art is not in the project; every name gives the one blank placeholder (Resources/Blank.png).
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Core.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal Name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(Name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property _New() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("_New")
            End Get
        End Property

        Friend ReadOnly Property Admin_tools() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Admin_tools")
            End Get
        End Property

        Friend ReadOnly Property Admin_tools_32() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Admin_tools_32")
            End Get
        End Property

        Friend ReadOnly Property Admin_tools_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Admin_tools_48")
            End Get
        End Property

        Friend ReadOnly Property Administrator_Configuration() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Administrator_Configuration")
            End Get
        End Property

        Friend ReadOnly Property Administrator_List() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Administrator_List")
            End Get
        End Property

        Friend ReadOnly Property ajax_progress_little_red() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ajax_progress_little_red")
            End Get
        End Property

        Friend ReadOnly Property Arrow___Left() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Arrow___Left")
            End Get
        End Property

        Friend ReadOnly Property arrow_left() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("arrow_left")
            End Get
        End Property

        Friend ReadOnly Property arrow_right() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("arrow_right")
            End Get
        End Property

        Friend ReadOnly Property ArrowDown_Blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ArrowDown_Blue")
            End Get
        End Property

        Friend ReadOnly Property bold() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("bold")
            End Get
        End Property

        Friend ReadOnly Property Book_Dictionary() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Book_Dictionary")
            End Get
        End Property

        Friend ReadOnly Property Book_Dictionary_Refresh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Book_Dictionary_Refresh")
            End Get
        End Property

        Friend ReadOnly Property Book_Dictionary_Write() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Book_Dictionary_Write")
            End Get
        End Property

        Friend ReadOnly Property Bubble_Info_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Bubble_Info_16")
            End Get
        End Property

        Friend ReadOnly Property Business_Man_Blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Business_Man_Blue")
            End Get
        End Property

        Friend ReadOnly Property Business_Meeting_Black_Male_Blue_Female() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Business_Meeting_Black_Male_Blue_Female")
            End Get
        End Property

        Friend ReadOnly Property Business_User_Blue_Male() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Business_User_Blue_Male")
            End Get
        End Property

        Friend ReadOnly Property Calendar_1_Day_Secure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Calendar_1_Day_Secure")
            End Get
        End Property

        Friend ReadOnly Property Calendar_31_Days() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Calendar_31_Days")
            End Get
        End Property

        Friend ReadOnly Property Calendar_Multiweek_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Calendar_Multiweek_48")
            End Get
        End Property

        Friend ReadOnly Property Casual_Blue_Male1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Casual_Blue_Male1")
            End Get
        End Property

        Friend ReadOnly Property Casual_Blue_Male_Configuration() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Casual_Blue_Male_Configuration")
            End Get
        End Property

        Friend ReadOnly Property Casual_Blue_Male_Secure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Casual_Blue_Male_Secure")
            End Get
        End Property

        Friend ReadOnly Property Casual_Blue_Male_Security_Check() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Casual_Blue_Male_Security_Check")
            End Get
        End Property

        Friend ReadOnly Property Certificate_Information() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Certificate_Information")
            End Get
        End Property

        Friend ReadOnly Property Certificate_Progress_Green() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Certificate_Progress_Green")
            End Get
        End Property

        Friend ReadOnly Property Certificate_Secure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Certificate_Secure")
            End Get
        End Property

        Friend ReadOnly Property ChronoSync_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ChronoSync_16")
            End Get
        End Property

        Friend ReadOnly Property ChronoSync_161() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ChronoSync_161")
            End Get
        End Property

        Friend ReadOnly Property ChronoSyncGray_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ChronoSyncGray_16")
            End Get
        End Property

        Friend ReadOnly Property Ciselnik_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Ciselnik_16")
            End Get
        End Property

        Friend ReadOnly Property ClearInputButton() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ClearInputButton")
            End Get
        End Property

        Friend ReadOnly Property close_16_a() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("close_16_a")
            End Get
        End Property

        Friend ReadOnly Property close_16_c() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("close_16_c")
            End Get
        End Property

        Friend ReadOnly Property close_16_c1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("close_16_c1")
            End Get
        End Property

        Friend ReadOnly Property close_16_c2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("close_16_c2")
            End Get
        End Property

        Friend ReadOnly Property collapse_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("collapse_16")
            End Get
        End Property

        Friend ReadOnly Property collapse_161() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("collapse_161")
            End Get
        End Property

        Friend ReadOnly Property Copy() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Copy")
            End Get
        End Property

        Friend ReadOnly Property Copy_Progress_Green() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Copy_Progress_Green")
            End Get
        End Property

        Friend ReadOnly Property cut() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("cut")
            End Get
        End Property

        Friend ReadOnly Property DataContainer_MoveNextHS() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("DataContainer_MoveNextHS")
            End Get
        End Property

        Friend ReadOnly Property Datasource_Copy() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Datasource_Copy")
            End Get
        End Property

        Friend ReadOnly Property Datasource_List_Configuration() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Datasource_List_Configuration")
            End Get
        End Property

        Friend ReadOnly Property Datasource_List_Move_Left() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Datasource_List_Move_Left")
            End Get
        End Property

        Friend ReadOnly Property Datasource_List_Refresh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Datasource_List_Refresh")
            End Get
        End Property

        Friend ReadOnly Property Datasource_Search() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Datasource_Search")
            End Get
        End Property

        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Delete")
            End Get
        End Property

        Friend ReadOnly Property Delete1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Delete1")
            End Get
        End Property

        Friend ReadOnly Property DocInfo16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("DocInfo16")
            End Get
        End Property

        Friend ReadOnly Property Document() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Document")
            End Get
        End Property

        Friend ReadOnly Property Document_Secure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Document_Secure")
            End Get
        End Property

        Friend ReadOnly Property Document_Security_Check() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Document_Security_Check")
            End Get
        End Property

        Friend ReadOnly Property DocumentAccesDenied_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("DocumentAccesDenied_16")
            End Get
        End Property

        Friend ReadOnly Property Edit() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Edit")
            End Get
        End Property

        Friend ReadOnly Property Edit1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Edit1")
            End Get
        End Property

        Friend ReadOnly Property Execute_Security_Check() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Execute_Security_Check")
            End Get
        End Property

        Friend ReadOnly Property expand_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("expand_16")
            End Get
        End Property

        Friend ReadOnly Property expand_161() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("expand_161")
            End Get
        End Property

        Friend ReadOnly Property expand_162() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("expand_162")
            End Get
        End Property

        Friend ReadOnly Property Export() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Export")
            End Get
        End Property

        Friend ReadOnly Property Export1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Export1")
            End Get
        End Property

        Friend ReadOnly Property FileLined_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("FileLined_16")
            End Get
        End Property

        Friend ReadOnly Property FileLined_32() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("FileLined_32")
            End Get
        End Property

        Friend ReadOnly Property FileLined_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("FileLined_48")
            End Get
        End Property

        Friend ReadOnly Property Find_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Find_16")
            End Get
        End Property

        Friend ReadOnly Property FindInFolder_32() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("FindInFolder_32")
            End Get
        End Property

        Friend ReadOnly Property Folder_closed_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Folder_closed_16")
            End Get
        End Property

        Friend ReadOnly Property Folders_Settings() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Folders_Settings")
            End Get
        End Property

        Friend ReadOnly Property FunctionHS() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("FunctionHS")
            End Get
        End Property

        Friend ReadOnly Property ghgh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ghgh")
            End Get
        End Property

        Friend ReadOnly Property ig_progressIndicator() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ig_progressIndicator")
            End Get
        End Property

        Friend ReadOnly Property Import_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Import_16")
            End Get
        End Property

        Friend ReadOnly Property Import_24() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Import_24")
            End Get
        End Property

        Friend ReadOnly Property Info_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Info_16")
            End Get
        End Property

        Friend ReadOnly Property Info_161() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Info_161")
            End Get
        End Property

        Friend ReadOnly Property Internet_Search() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Internet_Search")
            End Get
        End Property

        Friend ReadOnly Property italic() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("italic")
            End Get
        End Property

        Friend ReadOnly Property justifycenter() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("justifycenter")
            End Get
        End Property

        Friend ReadOnly Property justifyleft() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("justifyleft")
            End Get
        End Property

        Friend ReadOnly Property justifyright() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("justifyright")
            End Get
        End Property

        Friend ReadOnly Property Keys_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Keys_48")
            End Get
        End Property

        Friend ReadOnly Property load_indicator_orange() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("load_indicator_orange")
            End Get
        End Property

        Friend ReadOnly Property LogoIxleza_Color_30px() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("LogoIxleza_Color_30px")
            End Get
        End Property

        Friend ReadOnly Property menu_nastaveni() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("menu_nastaveni")
            End Get
        End Property

        Friend ReadOnly Property Minus() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Minus")
            End Get
        End Property

        Friend ReadOnly Property navigate_down_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_down_16")
            End Get
        End Property

        Friend ReadOnly Property navigate_left_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_left_16")
            End Get
        End Property

        Friend ReadOnly Property navigate_right_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_right_16")
            End Get
        End Property

        Friend ReadOnly Property New1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("New1")
            End Get
        End Property

        Friend ReadOnly Property noimage() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("noimage")
            End Get
        End Property

        Friend ReadOnly Property note_24() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("note_24")
            End Get
        End Property

        Friend ReadOnly Property offline_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("offline_16")
            End Get
        End Property

        Friend ReadOnly Property OKBlue_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("OKBlue_16")
            End Get
        End Property

        Friend ReadOnly Property online_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("online_16")
            End Get
        End Property

        Friend ReadOnly Property open_16_a() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("open_16_a")
            End Get
        End Property

        Friend ReadOnly Property opened_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("opened_16")
            End Get
        End Property

        Friend ReadOnly Property Options_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Options_16")
            End Get
        End Property

        Friend ReadOnly Property paste() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("paste")
            End Get
        End Property

        Friend ReadOnly Property Pen() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Pen")
            End Get
        End Property

        Friend ReadOnly Property Phone() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone")
            End Get
        End Property

        Friend ReadOnly Property Phone_32x32() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone_32x32")
            End Get
        End Property

        Friend ReadOnly Property Phone_32x32_Green() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone_32x32_Green")
            End Get
        End Property

        Friend ReadOnly Property Phone_32x32_Grey() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone_32x32_Grey")
            End Get
        End Property

        Friend ReadOnly Property Phone_32x32_Pink() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone_32x32_Pink")
            End Get
        End Property

        Friend ReadOnly Property Phone_32x32_Red() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Phone_32x32_Red")
            End Get
        End Property

        Friend ReadOnly Property Plus() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Plus")
            End Get
        End Property

        Friend ReadOnly Property Printer_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Printer_48")
            End Get
        End Property

        Friend ReadOnly Property PrinterAdd48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("PrinterAdd48")
            End Get
        End Property

        Friend ReadOnly Property RecycleBin_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("RecycleBin_16")
            End Get
        End Property

        Friend ReadOnly Property Recycled_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Recycled_16")
            End Get
        End Property

        Friend ReadOnly Property Refresh_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Refresh_16")
            End Get
        End Property

        Friend ReadOnly Property Refresh_32() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Refresh_32")
            End Get
        End Property

        Friend ReadOnly Property RefreshB_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("RefreshB_16")
            End Get
        End Property

        Friend ReadOnly Property Rename_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Rename_16")
            End Get
        End Property

        Friend ReadOnly Property Reports_Column_Chart_Add() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Reports_Column_Chart_Add")
            End Get
        End Property

        Friend ReadOnly Property Reports_Pie_Chart_Information() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Reports_Pie_Chart_Information")
            End Get
        End Property

        Friend ReadOnly Property Save() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Save")
            End Get
        End Property

        Friend ReadOnly Property Save1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Save1")
            End Get
        End Property

        Friend ReadOnly Property Save_Move_Up() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Save_Move_Up")
            End Get
        End Property

        Friend ReadOnly Property Scanner_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Scanner_16")
            End Get
        End Property

        Friend ReadOnly Property Scanner_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Scanner_48")
            End Get
        End Property

        Friend ReadOnly Property Search1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Search1")
            End Get
        End Property

        Friend ReadOnly Property Secure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Secure")
            End Get
        End Property

        Friend ReadOnly Property Secure1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Secure1")
            End Get
        End Property

        Friend ReadOnly Property Secure2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Secure2")
            End Get
        End Property

        Friend ReadOnly Property Secure48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Secure48")
            End Get
        End Property

        Friend ReadOnly Property serach_field_16c() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("serach_field_16c")
            End Get
        End Property

        Friend ReadOnly Property Shortcut_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Shortcut_16")
            End Get
        End Property

        Friend ReadOnly Property ShowGridlinesHS() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ShowGridlinesHS")
            End Get
        End Property

        Friend ReadOnly Property Sklad_Plus_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Sklad_Plus_16")
            End Get
        End Property

        Friend ReadOnly Property Sklad_Plus_16A() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Sklad_Plus_16A")
            End Get
        End Property

        Friend ReadOnly Property Spell_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Spell_16")
            End Get
        End Property

        Friend ReadOnly Property spellcheck1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("spellcheck1")
            End Get
        End Property

        Friend ReadOnly Property spojeno() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("spojeno")
            End Get
        End Property

        Friend ReadOnly Property spojeno_skupina() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("spojeno_skupina")
            End Get
        End Property

        Friend ReadOnly Property StockIn_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StockIn_16")
            End Get
        End Property

        Friend ReadOnly Property StopHS() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StopHS")
            End Get
        End Property

        Friend ReadOnly Property StoreLevel1_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StoreLevel1_16")
            End Get
        End Property

        Friend ReadOnly Property StoreLevel2_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StoreLevel2_16")
            End Get
        End Property

        Friend ReadOnly Property StoreLevel3_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StoreLevel3_16")
            End Get
        End Property

        Friend ReadOnly Property StoreLevel4_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("StoreLevel4_16")
            End Get
        End Property

        Friend ReadOnly Property Symbol_White_Play() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Symbol_White_Play")
            End Get
        End Property

        Friend ReadOnly Property timeline_marker() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("timeline_marker")
            End Get
        End Property

        Friend ReadOnly Property Tool() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Tool")
            End Get
        End Property

        Friend ReadOnly Property Tool_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Tool_48")
            End Get
        End Property

        Friend ReadOnly Property Ucto() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Ucto")
            End Get
        End Property

        Friend ReadOnly Property Ucto_Lock() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Ucto_Lock")
            End Get
        End Property

        Friend ReadOnly Property underline() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("underline")
            End Get
        End Property

        Friend ReadOnly Property undo() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("undo")
            End Get
        End Property

        Friend ReadOnly Property view_list_icons() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("view_list_icons")
            End Get
        End Property

        Friend ReadOnly Property vklidu() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("vklidu")
            End Get
        End Property

        Friend ReadOnly Property vklidu_skupina() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("vklidu_skupina")
            End Get
        End Property

        Friend ReadOnly Property Vytaci() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Vytaci")
            End Get
        End Property

        Friend ReadOnly Property Vytaci_Skupina() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Vytaci_Skupina")
            End Get
        End Property

        Friend ReadOnly Property Warning_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Warning_16")
            End Get
        End Property

        Friend ReadOnly Property win_zoomin() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("win_zoomin")
            End Get
        End Property

        Friend ReadOnly Property win_zoomout() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("win_zoomout")
            End Get
        End Property

        Friend ReadOnly Property win_zoomout1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("win_zoomout1")
            End Get
        End Property

        Friend ReadOnly Property Zamek_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zamek_16")
            End Get
        End Property

        Friend ReadOnly Property Zamek_48() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zamek_48")
            End Get
        End Property

        Friend ReadOnly Property Zastupce() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zastupce")
            End Get
        End Property

        Friend ReadOnly Property Zastupce1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zastupce1")
            End Get
        End Property

        Friend ReadOnly Property Zobrazit_16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zobrazit_16")
            End Get
        End Property

        Friend ReadOnly Property Zvoni() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zvoni")
            End Get
        End Property

        Friend ReadOnly Property Zvoni_Skupina() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Zvoni_Skupina")
            End Get
        End Property

    End Module

End Namespace
