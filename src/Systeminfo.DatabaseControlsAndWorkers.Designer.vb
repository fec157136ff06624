Imports System.ComponentModel
Imports Controls1

Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents dfNetworkSend6 As Controls1.DataField
    Friend WithEvents dfNetworkReceived6 As Controls1.DataField
    Friend WithEvents dfIp6 As Controls1.DataField
    Friend WithEvents lbIp6 As Controls1.Label
    Friend WithEvents bgwIp As BackgroundWorker
    Friend WithEvents bgwGenerally As BackgroundWorker
    Friend WithEvents bgwHardware As BackgroundWorker
    Friend WithEvents bgwGrapic As BackgroundWorker
    Friend WithEvents bgwNetwork As BackgroundWorker
    Friend WithEvents bgwCulture As BackgroundWorker
    Friend WithEvents bgwUpdate As BackgroundWorker
    Friend WithEvents dfTimeZone As Controls1.DataField
    Friend WithEvents lbTimezone As Controls1.Label
    Friend WithEvents tpPrinter As System.Windows.Forms.TabPage
    Friend WithEvents frPrinter As Controls1.Frame
    Friend WithEvents dfDefaultPrinter As Controls1.DataField
    Friend WithEvents lbDefaultPrinter As Controls1.Label
    Friend WithEvents coPrinter As Controls1.ComboBox
    Friend WithEvents lbPrinter As Controls1.Label
    Friend WithEvents bgwPrinter As BackgroundWorker
    Friend WithEvents dtTimer3 As System.Windows.Forms.Timer
    Friend WithEvents tpDatabase As System.Windows.Forms.TabPage
    Friend WithEvents frDatabase As Controls1.Frame
    Friend WithEvents coDatabase As Controls1.ComboBox
    Friend WithEvents lbDatabaseDriver As Controls1.Label
    Friend WithEvents coDSN As Controls1.ComboBox
    Friend WithEvents lbDSN As Controls1.Label
    Friend WithEvents frActualDatabase As Controls1.Frame
    Friend WithEvents cbODBC As Controls1.CheckBox
    Friend WithEvents lbODBC As Controls1.Label
    Friend WithEvents cbNetProvider As Controls1.CheckBox
    Friend WithEvents lbNetProvider As Controls1.Label
    Friend WithEvents dfDataSource As Controls1.DataField
    Friend WithEvents lbDataSource As Controls1.Label
    Friend WithEvents lbDatabaseName As Controls1.Label
    Friend WithEvents dfDatabaseName As Controls1.DataField
    Friend WithEvents dfDatabaseType As Controls1.DataField
    Friend WithEvents dfDatabaseUser As Controls1.DataField
    Friend WithEvents lbDatabase As Controls1.Label
    Friend WithEvents dfDatabase As Controls1.DataField
    Friend WithEvents lbDatabaseType As Controls1.Label
    Friend WithEvents lbDatabaseConnection As Controls1.Label
    Friend WithEvents lbDatabaseUser As Controls1.Label
    Friend WithEvents dfDatabaseConnection As Controls1.DataField
    Friend WithEvents bgwDatabase As BackgroundWorker
    Friend WithEvents frNetworkTcp6 As Controls1.Frame
    Friend WithEvents lbNetworkReceivedTcp6 As Controls1.Label
    Friend WithEvents lbNetworkSentTcp6 As Controls1.Label
    Friend WithEvents frNetworkTcp4 As Controls1.Frame
    Friend WithEvents dfDatabaseLogFile As Controls1.DataField
    Friend WithEvents lbDatabaseLog As Controls1.Label
    Friend WithEvents dfDatabaseLogCreateDate As Controls1.DataField
    Friend WithEvents lbDatabaseLogSize As Controls1.Label
    Friend WithEvents lbDatabaseLogCreateDate As Controls1.Label
    Friend WithEvents dfDatabaseLogSize As Controls1.DataField
    Friend WithEvents dfDatabaseCreateDate As Controls1.DataField
    Friend WithEvents lbDatabaseSize As Controls1.Label
    Friend WithEvents lbDatabaseCreateDate As Controls1.Label
    Friend WithEvents dfDatabaseSize As Controls1.DataField
    Friend WithEvents coDatabaseViews As Controls1.ComboBox
End Class
