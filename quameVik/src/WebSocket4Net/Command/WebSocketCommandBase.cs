using SuperSocket.ClientEngine.Protocol;

namespace WebSocket4Net.Command
{
    /// <summary>
    /// WebSocketCommand base class
    /// </summary>
    public abstract class WebSocketCommandBase : ICommand<WebSocket, WebSocketCommandInfo>
    {
        /// <summary>
        /// Executes the command.
        /// </summary>
        /// <param name="session">The session.</param>
        /// <param name="commandInfo">The command info.</param>
        public abstract void ExecuteCommand(WebSocket session, WebSocketCommandInfo commandInfo);

        /// <summary>
        /// Gets the name.
        /// </summary>
        public abstract string Name { get; }
    }
}
