Option Explicit On


Partial Public Class ribbonQS2007
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "Image Handler"


    'Ribbon Image Handler
    Function getImage(ByVal c As Microsoft.Office.Core.IRibbonControl) As stdole.IPictureDisp

        ' The control's Id is the only input the choice depends on. It is matched as an exact
        ' string, which is case-sensitive under the default Option Compare Binary, so
        ' "ShapeFinder" would not match "shapeFinder".
        Dim ctl As String = c.Id

        ' Each case returns at once, so the first matching case wins. An Id listed in two cases
        ' would only ever reach the earlier one.
        Select Case ctl

            Case "slideBrowser"
                ' Every branch passes a My.Resources image through
                ' imageConverter.GetIPictureDispFromPicture because this ribbon callback must
                ' return an stdole.IPictureDisp. The conversion runs on every call, and nothing is
                ' cached in this method.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Folienbrowser))

            Case "design"
                ' "design" and "designQS" read different resources, so changing the image for one
                ' leaves the other unchanged.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Design_anwenden_Magicstab))

            ' The Id with a trailing D is a second copy of the same button and must get the same
            ' image, so both Ids share one case.
            Case "shapeFinder", "shapeFinderD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.ShapeFinder))

            Case "duplicateShapes", "duplicateShapesD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Ausgewaehltes_Objekt_vervielfaeltigen))

            Case "guideLines", "guideLinesD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Am_Gitternetz_ausrichten))

            Case "adjustArrow", "adjustArrowD"
                ' The arrow and corner buttons sit in the same group, but each keeps its own
                ' resource.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Pfeilwinkel_definieren))
            Case "adjustCorner", "adjustCornerD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Eckenrundung_angleichen))

            Case "applyWidth", "applyWidthD"
                ' The width, height and both-dimensions buttons each map to a separate resource,
                ' and each plain Id and its D copy return the same picture.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Breite_wie_erstes_Objekt))
            Case "applyHeight", "applyHeightD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Hoehe_wie_erstes_Objekt))
            Case "applyBoth", "applyBothD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Hoehe_und_Breite_wie_erstes_Objekt))

            Case "dockRight", "dockRightD"
                ' All four dock directions, each with its D copy, are listed separately, so a
                ' renamed or added direction needs its own case here.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Andocken_an_linkes_Objekt))
            Case "dockTop", "dockTopD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Andocken_an_unteres_Objekt))
            Case "dockLeft", "dockLeftD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Andocken_an_rechtes_Objekt))
            Case "dockBottom", "dockBottomD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Andocken_an_oberes_Objekt))

            Case "harveyPlus", "harveyPlusD"
                ' The plus and minus Ids and their D copies return two distinct resources.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Harvey_Ball_Plus))
            Case "harveyMinus", "harveyMinusD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Harvey_Ball_Minus))

            Case "textFormatter", "textFormatterD"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Textformatierung_anwenden))

            ' The three prefixes for each language all map to one flag, so a new prefix has to be
            ' added to every language case.
            Case "plDe", "slDe", "lDe"
                ' For example, "slDe" falls into this case together with "plDe" and "lDe", and all
                ' three return the de resource.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.de))
            Case "plCh", "slCh", "lCh"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.ch))
            Case "plAt", "slAt", "lAt"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.at))
            Case "plUk", "slUk", "lUk"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.uk))
            Case "plUs", "slUs", "lUs"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.us))
            Case "plFr", "slFr", "lFr"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.fr))

            Case "goInternetMenu", "knowHow"
                ' Here two differently named Ids share one picture, unlike the D pairs above,
                ' which are copies of a single button.
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.Know_How_))
            Case "designQS"
                Return (imageConverter.GetIPictureDispFromPicture(My.Resources.QS_Design_anwenden_large))
            ' Any control Id not listed gets Nothing, so a new button shows no icon until its Id
            ' is added above.
            Case Else
                Return (Nothing)
        End Select

    End Function

#End Region

End Class
