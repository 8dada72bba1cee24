' Holds the computed statistics as numbers and as display strings, the file name and a byte flag,
' all as module fields that any form in the program can read and write.
Imports System.Windows.Forms.DataVisualization.Charting


Module StatisticsData


    Public MiniWeightData As Double
    Public MaxWeightData As Double
    Public AveWeightData As Double
    Public TotalWeightData As Double
    Public SubWeightData As Double
    Public StdWeightData As Double
    Public CV As Double
    Public DataNum As Double
    Public FileName As String

    ''' <summary>
    ''' The Statistics form reads only these strings, DataNum and FileName, never the Double fields.
    ''' </summary>
    Public S_MiniWeightData As String
    Public S_MaxWeightData As String
    Public S_AveWeightData As String
    Public S_TotalWeightData As String
    Public S_SubWeightData As String
    Public S_StdWeightData As String
    Public S_CV As String
    Public OpForm_F As Byte


End Module
