// Script of the skins that the WMP skin maker writes: the functions the .wms calls.
// "player", "view", "theme" and the element ids are the player's skin objects.

function onLoad()
{
    checkPlayerState();
}

// The view's title follows the player's state.
function checkPlayerState()
{
    updateMetadata("status");
}

// Shows the player's status or the name of the current playlist as the view's title.
function updateMetadata(what)
{
    if (what == "status")
        view.title = player.status;
    else if (what == "playlist" && player.currentPlaylist != null)
        view.title = player.currentPlaylist.name;
}

function openFile()
{
    var file = theme.openDialog("FILE_OPEN", "FILES_ALL");
    if (file != "")
        player.URL = file;
}

// Opens the view, or closes it when it is already open.
function openView(viewId, prefName)
{
    if (theme.loadPreference(prefName) == "open")
        theme.closeView(viewId);
    else
        theme.openViewRelative(viewId, 0, view.height);
}

// The tooltip of the button that opens a view says whether a click opens or closes it.
function updateToolTip(prefName, buttonSuffix, label)
{
    var open = theme.loadPreference(prefName) == "open";
    var button = label == "Pl" ? Button9 : Button10;
    button.upToolTip = (open ? "Close " : "Open ") + label;
}

function OnViewLoad(viewId)
{
    theme.savePreference(prefFor(viewId), "open");
}

function OnViewClose(viewId)
{
    theme.savePreference(prefFor(viewId), "closed");
}

function prefFor(viewId)
{
    if (viewId == "plWindow") return "plViewer";
    if (viewId == "vidWindow") return "vidViewer";
    return "eqViewer";
}

// Fits the video view to the size of the video that plays.
function SnapToVideo()
{
    if (player.currentMedia == null) return;
    var w = player.currentMedia.imageSourceWidth, h = player.currentMedia.imageSourceHeight;
    if (w > 0 && h > 0)
    {
        videoRgn.width = w;
        videoRgn.height = h;
        VideoWin.width = w;
        VideoWin.height = h;
    }
}

// The ON/OFF button shows whether the equalizer is bypassed.
function UpdateEQMode()
{
    cmdEQ.down = !eq.bypass;
}

// With shift held, the band's value goes to every band at the end of the drag; without, to its own.
function DoShiftSensitiveEQ(evt, band, value)
{
    if (evt.shiftKey)
    {
        for (var i = 1; i <= 10; i++)
            eq["gainLevel" + i] = value;
    }
    else
        eq["gainLevel" + band] = value;
}
