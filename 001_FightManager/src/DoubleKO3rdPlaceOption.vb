' Lists the two ways to settle third place, each with display text.
Imports System.ComponentModel
Imports MyControls

<TypeConverter(GetType(ResourceEnumConverter))>
Public Enum DoubleKO3rdPlaceOption
    <Description("Two 3rd Places")> Two3rdPlaces
    <Description("Fight for 3rd Place")> FightFor3rdPlace
End Enum
