''' <summary>
''' Holds fixed descriptive constants, several in two spellings, plus shared fields that other code
''' reads and changes as global state. Wehk_zuje_Annwenndunnk is filled by calling
''' Befehl.Wehk_zuje_Annwenndunnk(False, "", "") when the class is first initialized.
''' Wehk_zuje_Ahbait copies that result, so its declaration must stay below it, because VB runs
''' shared field initializers in declaration order. The other fields start as empty strings,
''' booleans, fixed paths or byte values, and Fennßtabraite has no initializer, so it starts at 0.
''' </summary>
Public Class Annwenndunnk

    Friend Const Enntwikkla = "Pehta Mühla"
    Friend Const Entwickler = "Peter Müller"
    Friend Const Ealaubnißß = "gemainfrai"
    Friend Const Erlaubnis = "gemeinfrei"
    Friend Const Nahme = "Befehlßemmfännga"
    Friend Const Name = "Befehlsempfänger"
    Friend Const Näim = "Command receiver"
    Friend Const Außgahbe = "0.0003.0011.*"
    Friend Const Dahtumm_zulettßt = "7.7.2018"
    Friend Const Dahtumm_zueaßt = "27.12.2012"

    'Variablen
    Friend Shared Wehkwurzl As String = ""
    Friend Shared Wehk_zuje_Annwenndunnk As String = Befehl.Wehk_zuje_Annwenndunnk(False, "", "")
    Friend Shared Wehk_zuje_Ahbait As String = Wehk_zuje_Annwenndunnk
    Friend Shared Wehk_zu_Awaiterrunngn As String = ""
    Friend Shared Wehk_zu_Schbrahckn As String = "\Walltunnk\Befehle\Schbrahckn\"
    Friend Shared Schbrahckn As String() = {"Doitsch", "Deutsch", "German", "allemand", "lingua Germana", "Röhmisch", "Römisch", "Lateinisch", "Latein", "Latin", "latin", "Latina", "Ännglisch", "Englisch", "English", "Frannßöhsisch", "Frannßösisch", "Französisch", "français", "Grihchisch", "Griechisch", "Greek", "elliniká", "ελληνικά"}
    Friend Shared Ainzelabfertigung As Boolean = False
    Friend Shared Prühfunnk As Boolean = False
    Friend Shared Beenden As Boolean = False
    Friend Shared Melldunngn As Boolean = True
    Friend Shared Hauptbefehl As String = ""
    Friend Shared Befehlßawaiterrunnk As String = ""
    Friend Shared Nutzername As String = ""
    Friend Shared Rechnername As String = ""
    Friend Shared Fennßtabraite As Byte
    Friend Shared Befehlßzailndahschdellunnk As Byte = 2
End Class
