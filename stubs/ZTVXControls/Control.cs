// Stand-in for the ActiveX archiving library: the base of the control classes. Each control class
// carries the CLSID of the coclass it stands in for and holds only the members the program calls;
// the proxy forwards every call the wrapper makes through its interface to the member of that name.
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.Remoting;
    using System.Runtime.Remoting.Messaging;
    using System.Runtime.Remoting.Proxies;

    public abstract class Control
    {
        /// <summary>The wrapper's event multicaster, which implements the control's event interface.</summary>
        public object Sink;

        /// <summary>The sink as the event interface, or null while no sink is connected.</summary>
        protected T Events<T>() where T : class
        {
            return this.Sink as T;
        }

        public static object Create(Guid clsid)
        {
            Type type = typeof(Control).Assembly.GetTypes().FirstOrDefault(t => t.IsSubclassOf(typeof(Control)) && !t.IsAbstract && t.GUID == clsid);
            if (type == null)
            {
                throw new NotImplementedException("No control stands in for CLSID " + clsid.ToString("B"));
            }
            return new Proxy((Control)Activator.CreateInstance(type)).GetTransparentProxy();
        }

        public static Control Of(object ocx)
        {
            return ((Proxy)RemotingServices.GetRealProxy(ocx)).Target;
        }

        /// <summary>Accepts every cast to the control's interfaces and forwards each call by member name.</summary>
        private sealed class Proxy : RealProxy, IRemotingTypeInfo
        {
            public readonly Control Target;

            public Proxy(Control target) : base(typeof(MarshalByRefObject))
            {
                this.Target = target;
            }

            public string TypeName { get; set; }

            public bool CanCastTo(Type fromType, object o)
            {
                return true;
            }

            public override IMessage Invoke(IMessage msg)
            {
                IMethodCallMessage call = (IMethodCallMessage)msg;
                object[] args = call.Args;
                MethodInfo method = this.Target.GetType().GetMethods().FirstOrDefault(m => m.Name == call.MethodName && m.GetParameters().Length == args.Length);
                if (method == null)
                {
                    return new ReturnMessage(new NotImplementedException(this.Target.GetType().Name + "." + call.MethodName), call);
                }
                try
                {
                    object result = method.Invoke(this.Target, args);
                    return new ReturnMessage(result, args, args.Length, call.LogicalCallContext, call);
                }
                catch (TargetInvocationException e)
                {
                    return new ReturnMessage(e.InnerException, call);
                }
            }
        }
    }

    /// <summary>The string list behind FileSpec, ExcludeSpec and the other list properties.</summary>
    public class Strings : List<string>, StdVCL.IStrings
    {
    }
}
