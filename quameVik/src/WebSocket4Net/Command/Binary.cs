/*
 * Hands a received binary payload to the session and raises an error only when the session reports
 * it was not handled.
 */
using System;

namespace WebSocket4Net.Command
{
    public class Binary : WebSocketCommandBase
    {
        public override void ExecuteCommand(WebSocket session, WebSocketCommandInfo commandInfo)
        {
            // A true result ends the command here.
            if (session.RaiseDataReceived(commandInfo.BinaryData))
                return;

            session.OnError(new Exception("An unexpected error happened when executing received binary data."));
        }

        public override string Name
        {
            get { return OpCode.Binary.ToString(); }
        }
    }
}
