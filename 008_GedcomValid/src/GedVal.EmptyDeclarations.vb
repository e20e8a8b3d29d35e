Partial Class GedVal
    Inherits System.Windows.Forms.Form

#Region "Initialisation of The Form"

#Region "Declarations"

#Region "Declaration of Controls (Part2 of 2)"

    'Control Declarations Part2 (rest of Part1 see main code module)

#End Region

#End Region

#End Region

End Class
