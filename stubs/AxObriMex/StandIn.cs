// Stand-in for the CAD control's ActiveX objects (base of the plain stand-ins): a transparent proxy over
// the control's interface that accepts every call and runs the stand-in's own member where it has one.
namespace AxObriMex
{
    using System;
    using System.Drawing;
    using System.Reflection;
    using System.Runtime.Remoting;
    using System.Runtime.Remoting.Messaging;
    using System.Runtime.Remoting.Proxies;
    using System.Windows.Forms;

    /// <summary>
    /// A call on the interface runs the public member of the same name and parameter types that the
    /// stand-in declares; any other call does nothing and returns the type's default (an empty
    /// string for strings). Events go to the sink the wrapper connected through its cookie.
    /// </summary>
    public abstract class StandIn : RealProxy, IRemotingTypeInfo
    {
        private readonly Type coclass;

        /// <summary>The proxy has the type of the dispatch interface (so late-bound calls find its
        /// members) and casts to every interface of the coclass interface.</summary>
        protected StandIn(Type dispInterface, Type coclass, AxHost host) : base(dispInterface)
        {
            this.coclass = coclass;
            Host = host;
        }

        protected AxHost Host { get; private set; }

        /// <summary>The wrapper's event multicaster, or null while none is connected.</summary>
        internal object Sink { get; set; }

        internal static StandIn Create(Guid clsid, AxHost host)
        {
            switch (clsid.ToString())
            {
                case "059ddc09-0e91-4b82-ba9b-b566b2e94983": return new EcIGAStandIn(host);
                case "c9718100-14d9-4121-a519-89cf4f6f22f6": return new EcCmdBarStandIn(host);
                case "eaa6e0b1-80ff-480e-996a-adc3dbd1b1d1": return new EcStatusBarStandIn(host);
                case "d1a2a576-ea8f-4bab-8fc8-e3a07ae7f039": return new EcFloorsCmbStandIn(host);
                case "d32e8078-93c5-410e-99bf-ebb3a7051f65": return new EcLayersCmbStandIn(host);
                case "9f0f9aee-9db1-4e93-8ab8-426ced573921": return new EcColorsCmbStandIn(host);
                case "85de91a7-28d6-4b5f-a647-7a30b6c06728": return new EcLTypesCmbStandIn(host);
                case "09c7a9f0-1e24-4d61-9646-df4fa2271e1f": return new EcLDimsCmbStandIn(host);
                default: return null;
            }
        }

        string IRemotingTypeInfo.TypeName
        {
            get { return coclass.FullName; }
            set { }
        }

        bool IRemotingTypeInfo.CanCastTo(Type fromType, object o)
        {
            return fromType.IsAssignableFrom(coclass);
        }

        public override IMessage Invoke(IMessage msg)
        {
            IMethodCallMessage call = (IMethodCallMessage)msg;
            MethodInfo method = (MethodInfo)call.MethodBase;
            object[] args = call.Args;
            try
            {
                object result;
                if (method.DeclaringType == typeof(object))
                {
                    result = method.Invoke(this, args);
                }
                else
                {
                    MethodInfo own = GetType().GetMethod(method.Name, BindingFlags.Public | BindingFlags.Instance, null,
                        Array.ConvertAll(method.GetParameters(), p => p.ParameterType), null);
                    result = own != null && own.DeclaringType.IsSubclassOf(typeof(StandIn)) ? own.Invoke(this, args) : null;
                    if (result == null && method.ReturnType == typeof(string))
                    {
                        result = "";
                    }
                    else if (result == null && method.ReturnType.IsValueType && method.ReturnType != typeof(void))
                    {
                        result = Activator.CreateInstance(method.ReturnType);
                    }
                }
                return new ReturnMessage(result, args, args.Length, call.LogicalCallContext, call);
            }
            catch (TargetInvocationException ex)
            {
                return new ReturnMessage(ex.InnerException, call);
            }
        }

        /// <summary>Calls the connected sink when it has the event interface T.</summary>
        protected void Raise<T>(Action<T> raise) where T : class
        {
            T sink = Sink as T;
            if (sink != null)
            {
                raise(sink);
            }
        }

        protected void Repaint()
        {
            Host.Invalidate();
        }

        internal virtual void Paint(Graphics g, Rectangle bounds)
        {
        }

        internal virtual void MouseDown(MouseEventArgs e)
        {
        }

        internal virtual void MouseUp(MouseEventArgs e)
        {
        }

        internal virtual void MouseDoubleClick(MouseEventArgs e)
        {
        }
    }
}
