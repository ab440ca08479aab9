Imports GUIDta.ConfigurationService

Partial Class ConfigureSaleChannelDestination
    Inherits FUsageAssignment

End Class
