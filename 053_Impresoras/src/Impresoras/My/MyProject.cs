using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Impresoras.My
{
  [GeneratedCode("MyTemplate", "11.0.0.0")]
  [HideModuleName]
  [StandardModule]
  internal sealed class MyProject
  {
    private static readonly MyProject.ContextInstance<MyComputer> computerInstance = new MyProject.ContextInstance<MyComputer>();
    private static readonly MyProject.ContextInstance<MyApplication> applicationInstance = new MyProject.ContextInstance<MyApplication>();
    private static readonly MyProject.ContextInstance<Microsoft.VisualBasic.ApplicationServices.User> userInstance = new MyProject.ContextInstance<Microsoft.VisualBasic.ApplicationServices.User>();
    private static readonly MyProject.ContextInstance<MyProject.MyWebServices> webServicesInstance = new MyProject.ContextInstance<MyProject.MyWebServices>();

    [HelpKeyword("My.Computer")]
    internal static MyComputer Computer
    {
      [DebuggerHidden]
      get
      {
        return MyProject.computerInstance.Instance;
      }
    }

    [HelpKeyword("My.Application")]
    internal static MyApplication Application
    {
      [DebuggerHidden]
      get
      {
        return MyProject.applicationInstance.Instance;
      }
    }

    [HelpKeyword("My.User")]
    internal static Microsoft.VisualBasic.ApplicationServices.User User
    {
      [DebuggerHidden]
      get
      {
        return MyProject.userInstance.Instance;
      }
    }

    [HelpKeyword("My.WebServices")]
    internal static MyProject.MyWebServices WebServices
    {
      [DebuggerHidden]
      get
      {
        return MyProject.webServicesInstance.Instance;
      }
    }

    [MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", "")]
    [EditorBrowsable(EditorBrowsableState.Never)]
    internal sealed class MyWebServices
    {
      [DebuggerHidden]
      [EditorBrowsable(EditorBrowsableState.Never)]
      public override bool Equals(object o)
      {
        return base.Equals(RuntimeHelpers.GetObjectValue(o));
      }

      [DebuggerHidden]
      [EditorBrowsable(EditorBrowsableState.Never)]
      public override int GetHashCode()
      {
        return base.GetHashCode();
      }

      [EditorBrowsable(EditorBrowsableState.Never)]
      [DebuggerHidden]
      internal Type GetWrappedType()
      {
        return typeof (MyProject.MyWebServices);
      }

      [DebuggerHidden]
      [EditorBrowsable(EditorBrowsableState.Never)]
      public override string ToString()
      {
        return base.ToString();
      }

      [DebuggerHidden]
      private static T Create__Instance__<T>(T instance) where T : new()
      {
        if ((object) instance == null)
          return new T();
        else
          return instance;
      }

      [EditorBrowsable(EditorBrowsableState.Never)]
      [DebuggerHidden]
      public MyWebServices()
      {
      }

      [DebuggerHidden]
      private void Dispose__Instance__<T>(ref T instance)
      {
        instance = default (T);
      }
    }

    [EditorBrowsable(EditorBrowsableState.Never)]
    [ComVisible(false)]
    internal sealed class ContextInstance<T> where T : new()
    {
      private readonly Microsoft.VisualBasic.MyServices.Internal.ContextValue<T> contextValue;

      internal T Instance
      {
        [DebuggerHidden] get
        {
          T obj = this.contextValue.Value;
          if ((object) obj == null)
          {
            obj = new T();
            this.contextValue.Value = obj;
          }
          return obj;
        }
      }

      [DebuggerHidden]
      [EditorBrowsable(EditorBrowsableState.Never)]
      public ContextInstance()
      {
        this.contextValue = new Microsoft.VisualBasic.MyServices.Internal.ContextValue<T>();
      }
    }
  }
}
