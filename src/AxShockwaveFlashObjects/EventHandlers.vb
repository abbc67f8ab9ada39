Namespace AxShockwaveFlashObjects

    '''<summary>
    '''Handles FSCommand messages from the Flash player.
    '''</summary>
    Public Delegate Sub _IShockwaveFlashEvents_FSCommandEventHandler(ByVal sender As [Object], ByVal e As _IShockwaveFlashEvents_FSCommandEvent)

    '''<summary>
    '''Handles FlashCall messages from the Flash player.
    '''</summary>
    Public Delegate Sub _IShockwaveFlashEvents_FlashCallEventHandler(ByVal sender As [Object], ByVal e As _IShockwaveFlashEvents_FlashCallEvent)

    '''<summary>
    '''Handles the OnProgress event messages from the Flash player.
    '''</summary>
    Public Delegate Sub _IShockwaveFlashEvents_OnProgressEventHandler(ByVal sender As [Object], ByVal e As _IShockwaveFlashEvents_OnProgressEvent)

    '''<summary>
    '''Handles the OnReadyStateChange event messages from the Flash player.
    '''</summary>
    Public Delegate Sub _IShockwaveFlashEvents_OnReadyStateChangeEventHandler(ByVal sender As [Object], ByVal e As _IShockwaveFlashEvents_OnReadyStateChangeEvent)

End Namespace
