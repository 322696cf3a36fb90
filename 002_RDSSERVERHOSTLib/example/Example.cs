// A remote assistance session, run on the stand-in of the remote desktop host (stubs/RdsHost):
// the expert connects, two chat messages go over a data channel, the expert is disconnected and the
// session closes. Each event handler prints what reached it. Removing the last handler of an event
// ends in Marshal.ReleaseComObject, which needs a real COM object, so no handler is removed here.
using System;
using RDSSERVERHOSTLib;

class Example
{
    static void Main()
    {
        SAFRemoteDesktopServerHost host = new RdsHost.RemoteDesktopServerHost();
        SAFRemoteDesktopSession session = host.CreateRemoteDesktopSession(
            REMOTE_DESKTOP_SHARING_CLASS.VIEWDESKTOP_PERMISSION_REQUIRE | REMOTE_DESKTOP_SHARING_CLASS.CONTROLDESKTOP_PERMISSION_REQUIRE,
            0, 600, "help request");
        Console.WriteLine("Session created");
        session.add_ClientConnected(() => Console.WriteLine("ClientConnected: the expert is connected"));
        session.add_ClientDisconnected(() => Console.WriteLine("ClientDisconnected: the expert has left"));

        host.ConnectToExpert("expert ticket", 30);

        TSRDPServerDataChannelMgr manager = new RdsHost.DataChannelManager();
        TSRDPServerDataChannel channel = manager.OpenDataChannel("chat");
        channel.add_ChannelDataReady(channelName =>
            Console.WriteLine("ChannelDataReady on " + channelName + ": " + channel.ReceiveChannelData()));
        channel.SendChannelData("Hello, can you see my screen?");
        channel.SendChannelData("Yes, click the Start button.");

        session.Disconnect();
        host.CloseRemoteDesktopSession(session);
        Console.WriteLine("Session closed");
    }
}
