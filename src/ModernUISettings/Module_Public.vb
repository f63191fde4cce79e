' Holds one module-wide EDID record that any code in the namespace can share.
Namespace ModernUISettings
Module Module_Public
    Public MonitorInfo As DisplayRegistry.EdidRecord
End Module
End Namespace
