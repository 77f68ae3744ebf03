Partial Class GJ_frmJournalEntry
    Inherits Cyvotor.Libs.JS_Form

End Class
