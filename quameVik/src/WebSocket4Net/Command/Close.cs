/*
 * Handles a received close frame by reading its status code and reason, then either closing the
 * transport for a client-initiated close or echoing a close handshake back.
 */
using System;
using System.Linq;
using System.Text;

namespace WebSocket4Net.Command
{
    public class Close : WebSocketCommandBase
    {
        public override void ExecuteCommand(WebSocket session, WebSocketCommandInfo commandInfo)
        {
            // Used when the payload has fewer than two bytes.
            int statusCode = 1000;

            var data = commandInfo.BinaryData;

            if (data != null && data.Length >= 2)
            {
                // The first two bytes are reversed before BitConverter reads them; e.g. bytes 0x03
                // 0xE8 give 1000.
                statusCode = BitConverter.ToInt16(data.Length > 2 ? data.Take(2).Reverse().ToArray() : data.Reverse().ToArray(), 0);
                if (data.Length > 2)
                    session.CloseReason = Encoding.UTF8.GetString(data, 2, data.Length - 2);
            }

            // Text, when present, replaces any reason decoded from the payload.
            if (commandInfo.Text != null)
                session.CloseReason = commandInfo.Text;

            //Echo close back            
            if (session.State == WebSocketState.Open)
            {
                // A client-started close needs no reply, so the transport is closed directly.
                if (statusCode > 0 && session.ClosedHandshake == WebSocket.ClosedHandshake.ClientInitiated)
                    session.Client.Close();
                else
                    session.SendCloseHandshake(statusCode, session.CloseReason);
            }
        }

        public override string Name
        {
            get { return OpCode.Close.ToString(); }
        }
    }
}
