''' <summary>
''' Three enums, each numbered from zero in declared order; CimSzerkeztoMezo is assembly-only.
''' </summary>
Public Enum EFeladoJegyzekMode
  Normal
  Settings
  Silent
End Enum

Friend Enum CimSzerkeztoMezo
  Irszam
  ComboBox
  TelepulesNev
End Enum

Public Enum CodeSet
  CodeA
  CodeB
  CodeC
End Enum
