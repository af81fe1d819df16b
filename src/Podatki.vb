''' <summary>
''' Holds program-wide mutable state as public module fields that any code in the project can read
''' or write directly, with no methods, initialisers or synchronisation. Ten groups each repeat one
''' pattern of five String fields and one Boolean field named with the suffix P. Eight further
''' standalone Strings follow. Until something assigns them, the Strings are Nothing and the
''' Booleans are False, so readers must not assume a value was set.
''' </summary>
Module Podatki
    Public tmpDatum, tmpDatumL, tmpDatumV As String
    Public tmpDatumP As Boolean
    Public tmpDatumPis, tmpDatumVel As String

    Public tmpLot, tmpLotL, tmpLotV As String
    Public tmpLotP As Boolean
    Public tmpLotPis, tmpLotVel As String

    Public tmpTeza, tmpTezaL, tmpTezaV As String
    Public tmpTezaP As Boolean
    Public tmpTezaPis, tmpTezaVel As String

    Public tmpVrsta, tmpVrstaL, tmpVrstaV As String
    Public tmpVrstaP As Boolean
    Public tmpVrstaPis, tmpVrstaVel As String

    Public tmpVrsta1, tmpVrsta1L, tmpVrsta1V As String
    Public tmpVrsta1P As Boolean
    Public tmpVrsta1Pis, tmpVrsta1Vel As String

    Public tmpNaziv, tmpNazivL, tmpNazivV As String
    Public tmpNazivP As Boolean
    Public tmpNazivPis, tmpNazivVel As String

    Public tmpNaslov, tmpNaslovL, tmpNaslovV As String
    Public tmpNaslovP As Boolean
    Public tmpNaslovPis, tmpNaslovVel As String

    Public tmpPosta, tmpPostaL, tmpPostaV As String
    Public tmpPostaP As Boolean
    Public tmpPostaPis, tmpPostaVel As String

    Public tmpTelefon, tmpTelefonL, tmpTelefonV, tmpTelefonPis, tmpTelefonVel As String
    Public tmpTelefonP As Boolean

    Public tmpAlk, tmpAlkL, tmpAlkV As String
    Public tmpAlkP As Boolean
    Public tmpAlkPis, tmpAlkVel As String

    Public tmpZgoraj, tmpLevo, tmpSirina, tmpVisina, tmpStNalN, tmpStNalV, tmpTipNalepke As String
    Public tmpSprememba As String
End Module
