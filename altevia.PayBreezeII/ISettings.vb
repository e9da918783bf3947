''' <summary>
''' Requires implementing classes to provide two parameterless subs, Defaults and Reset, with no
''' return values.
''' </summary>
Public Interface ISettings
    Sub Defaults()

    Sub Reset()

End Interface
