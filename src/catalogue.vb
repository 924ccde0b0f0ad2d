''' <summary>
''' The channel catalogue that the intro form reads from freeiptv.csv and the guide browses.
''' </summary>
Module catalogue
    Public Structure channel
        Public id As String
        Public channelname As String
        Public medialink As String
        Public url As String
        Public bitrate As String
        Public longname As String
        Public type As String
        Public category As String
        Public subcategory As String
        Public length As String
        Public stars As String
        Public rated As String
        Public dateadded As String
        Public dateupdated As String
        Public login As String
        Public password As String
        Public description As String
    End Structure

    ' Indexed by the channel id in the catalogue's first column.
    Public ChannelArray(1000) As channel
    ' Counts the rows read, so the guide looks at ids 1 to maxchannels.
    Public maxchannels As Integer
    ' The section that the guide shows: INTERNETTV, INTERNETRADIO, ONDEMAND or LEARNING.
    Public theType As String
End Module
