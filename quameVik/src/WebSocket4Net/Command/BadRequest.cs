/*
 * Runs for the command named "400", the HTTP bad-request status, and reports a failed handshake
 * through the session's error path.
 */
using System;
using System.Net;

namespace WebSocket4Net.Command
{
    public class BadRequest : WebSocketCommandBase
    {
        private static readonly string[] m_BadRequestCodes = new string[] {
            ((int)HttpStatusCode.BadRequest).ToString()
        };
        
        public override void ExecuteCommand(WebSocket session, WebSocketCommandInfo commandInfo)
        {
            var handshakeVerifier = session.HandshakeVerifier;

            // The version-specific message is chosen only when the response text contains the
            // version header tag, the session's version is not -1 and a handshake verifier is set;
            // otherwise the generic failure is reported.
            if (commandInfo.Data.IndexOf(WebSocket.SecWebSocketVersionTag) >= 0 && 
                session.version != -1 && handshakeVerifier != null)
            {
                session.OnError(new Exception("Unsupported WebSocket version!"));
                return;
            }

            session.OnError(new Exception("Handshake is failed with the bad request response!"));
            return;
        }

        public override string Name
        {
            get { return "400"; }
        }
    }
}
