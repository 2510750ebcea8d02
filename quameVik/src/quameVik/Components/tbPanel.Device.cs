using quameVik.Android;

namespace quameVik.Components
{
    public partial class tbPanel
    {
        /// <summary>The phone whose tools this panel holds.</summary>
        public AirDevice Device { get; private set; }

        public void BindToDev(AirDevice dev)
        {
            Device = dev;
        }
    }
}
