using System.ComponentModel;
using System.Reflection;
using System.Resources;

namespace _97k_do.Properties
{
    internal class Resources
    {
        private static ResourceManager _resMgr;

        private static System.Globalization.CultureInfo _resCulture;

        internal Resources()
        {
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        public static ResourceManager ResourceManager
        {
            get
            {
                if (_resMgr == null)
                {
                    ResourceManager resourceManager = new ResourceManager("_97k_do.Properties.Resources", typeof(Resources).Assembly);
                    _resMgr = resourceManager;
                }
                return _resMgr;
            }
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        public static System.Globalization.CultureInfo Culture
        {
            get
            {
                return _resCulture;
            }
            set
            {
                _resCulture = value;
            }
        }
    }
}
