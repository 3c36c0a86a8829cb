' The program's images (My.Resources): each is a blank placeholder (Resources\blank.png) until its art is had.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GALBERIX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property about() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("about")
            End Get
        End Property

        Friend ReadOnly Property Alert33() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Alert33")
            End Get
        End Property

        Friend ReadOnly Property arrow_right_blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("arrow_right_blue")
            End Get
        End Property

        Friend ReadOnly Property Asistente2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Asistente2")
            End Get
        End Property

        Friend ReadOnly Property book_blue_view() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("book_blue_view")
            End Get
        End Property

        Friend ReadOnly Property branch() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("branch")
            End Get
        End Property

        Friend ReadOnly Property businessman() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("businessman")
            End Get
        End Property

        Friend ReadOnly Property businessman_view() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("businessman_view")
            End Get
        End Property

        Friend ReadOnly Property calculator() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("calculator")
            End Get
        End Property

        Friend ReadOnly Property calendar() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("calendar")
            End Get
        End Property

        Friend ReadOnly Property camion1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("camion1")
            End Get
        End Property

        Friend ReadOnly Property Cancelar() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Cancelar")
            End Get
        End Property

        Friend ReadOnly Property cashier() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("cashier")
            End Get
        End Property

        Friend ReadOnly Property check() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("check")
            End Get
        End Property

        Friend ReadOnly Property check2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("check2")
            End Get
        End Property

        Friend ReadOnly Property clock() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("clock")
            End Get
        End Property

        Friend ReadOnly Property CP07() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("CP07")
            End Get
        End Property

        Friend ReadOnly Property CP_09() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("CP_09")
            End Get
        End Property

        Friend ReadOnly Property CP_60() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("CP_60")
            End Get
        End Property

        Friend ReadOnly Property creditcards() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("creditcards")
            End Get
        End Property

        Friend ReadOnly Property currency_dollar() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("currency_dollar")
            End Get
        End Property

        Friend ReadOnly Property data_disk() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("data_disk")
            End Get
        End Property

        Friend ReadOnly Property data_into() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("data_into")
            End Get
        End Property

        Friend ReadOnly Property data_out() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("data_out")
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("delete")
            End Get
        End Property

        Friend ReadOnly Property delete1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("delete1")
            End Get
        End Property

        Friend ReadOnly Property dialog_question() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("dialog_question")
            End Get
        End Property

        Friend ReadOnly Property disk_blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("disk_blue")
            End Get
        End Property

        Friend ReadOnly Property disk_blue_ok() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("disk_blue_ok")
            End Get
        End Property

        Friend ReadOnly Property disk_blue_warning() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("disk_blue_warning")
            End Get
        End Property

        Friend ReadOnly Property Display_25() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Display_25")
            End Get
        End Property

        Friend ReadOnly Property document() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document")
            End Get
        End Property

        Friend ReadOnly Property document_attachment() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document_attachment")
            End Get
        End Property

        Friend ReadOnly Property document_delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document_delete")
            End Get
        End Property

        Friend ReadOnly Property document_edit() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document_edit")
            End Get
        End Property

        Friend ReadOnly Property document_new() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document_new")
            End Get
        End Property

        Friend ReadOnly Property document_pulse() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("document_pulse")
            End Get
        End Property

        Friend ReadOnly Property documents() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("documents")
            End Get
        End Property

        Friend ReadOnly Property edit() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("edit")
            End Get
        End Property

        Friend ReadOnly Property elements2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("elements2")
            End Get
        End Property

        Friend ReadOnly Property Excel1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Excel1")
            End Get
        End Property

        Friend ReadOnly Property folder_view() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("folder_view")
            End Get
        End Property

        Friend ReadOnly Property garbage_full() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("garbage_full")
            End Get
        End Property

        Friend ReadOnly Property help() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("help")
            End Get
        End Property

        Friend ReadOnly Property id_card() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("id_card")
            End Get
        End Property

        Friend ReadOnly Property index_down() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("index_down")
            End Get
        End Property

        Friend ReadOnly Property lock2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("lock2")
            End Get
        End Property

        Friend ReadOnly Property Mail() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Mail")
            End Get
        End Property

        Friend ReadOnly Property mail2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("mail2")
            End Get
        End Property

        Friend ReadOnly Property Media01() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Media01")
            End Get
        End Property

        Friend ReadOnly Property media_play_green() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("media_play_green")
            End Get
        End Property

        Friend ReadOnly Property media_stop() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("media_stop")
            End Get
        End Property

        Friend ReadOnly Property moneda() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("moneda")
            End Get
        End Property

        Friend ReadOnly Property monitor() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("monitor")
            End Get
        End Property

        Friend ReadOnly Property navigate_down2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_down2")
            End Get
        End Property

        Friend ReadOnly Property navigate_left() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_left")
            End Get
        End Property

        Friend ReadOnly Property navigate_right() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("navigate_right")
            End Get
        End Property

        Friend ReadOnly Property Net02() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Net02")
            End Get
        End Property

        Friend ReadOnly Property Net16() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Net16")
            End Get
        End Property

        Friend ReadOnly Property node() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("node")
            End Get
        End Property

        Friend ReadOnly Property noneda() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("noneda")
            End Get
        End Property

        Friend ReadOnly Property note() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("note")
            End Get
        End Property

        Friend ReadOnly Property note_delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("note_delete")
            End Get
        End Property

        Friend ReadOnly Property note_new() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("note_new")
            End Get
        End Property

        Friend ReadOnly Property Ok() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Ok")
            End Get
        End Property

        Friend ReadOnly Property paperclip() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("paperclip")
            End Get
        End Property

        Friend ReadOnly Property parar() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("parar")
            End Get
        End Property

        Friend ReadOnly Property pen_blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("pen_blue")
            End Get
        End Property

        Friend ReadOnly Property pencil() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("pencil")
            End Get
        End Property

        Friend ReadOnly Property percent() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("percent")
            End Get
        End Property

        Friend ReadOnly Property photo_scenery() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("photo_scenery")
            End Get
        End Property

        Friend ReadOnly Property pie_chart() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("pie_chart")
            End Get
        End Property

        Friend ReadOnly Property preferences() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("preferences")
            End Get
        End Property

        Friend ReadOnly Property Print() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Print")
            End Get
        End Property

        Friend ReadOnly Property printer() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("printer")
            End Get
        End Property

        Friend ReadOnly Property printer_warning() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("printer_warning")
            End Get
        End Property

        Friend ReadOnly Property redo() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("redo")
            End Get
        End Property

        Friend ReadOnly Property RefreshArrow_Blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("RefreshArrow_Blue")
            End Get
        End Property

        Friend ReadOnly Property Resources() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Resources")
            End Get
        End Property

        Friend ReadOnly Property scanner_barcode() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("scanner_barcode")
            End Get
        End Property

        Friend ReadOnly Property selection() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("selection")
            End Get
        End Property

        Friend ReadOnly Property selection_replace() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("selection_replace")
            End Get
        End Property

        Friend ReadOnly Property server() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("server")
            End Get
        End Property

        Friend ReadOnly Property server_client() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("server_client")
            End Get
        End Property

        Friend ReadOnly Property server_client_exchange() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("server_client_exchange")
            End Get
        End Property

        Friend ReadOnly Property server_to_client() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("server_to_client")
            End Get
        End Property

        Friend ReadOnly Property server_view() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("server_view")
            End Get
        End Property

        Friend ReadOnly Property shell32_221() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("shell32_221")
            End Get
        End Property

        Friend ReadOnly Property shell32_28() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("shell32_28")
            End Get
        End Property

        Friend ReadOnly Property Sign_10() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Sign_10")
            End Get
        End Property

        Friend ReadOnly Property table_sql() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("table_sql")
            End Get
        End Property

        Friend ReadOnly Property table_sql_create() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("table_sql_create")
            End Get
        End Property

        Friend ReadOnly Property table_view() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("table_view")
            End Get
        End Property

        Friend ReadOnly Property text() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("text")
            End Get
        End Property

        Friend ReadOnly Property weight() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("weight")
            End Get
        End Property

        Friend ReadOnly Property Window_35() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Window_35")
            End Get
        End Property

        Friend ReadOnly Property wrench() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("wrench")
            End Get
        End Property
    End Module
End Namespace
