Public Partial Class logins_forms_scramble

    ' Mono's System.Web has no Control.ValidateRequestMode, so the page class's FrameworkInitialize sets this one
    ' instead; web.config turns request validation off for this page.
    Protected Shadows Property ValidateRequestMode As UI.ValidateRequestMode

End Class
