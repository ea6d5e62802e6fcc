/// <summary>
/// Global scope chained to a parent scope and sharing its engine; it can import the JSUtil package
/// into that engine.
/// </summary>
[System.Runtime.CompilerServices.CompilerGlobalScope()]
public class GlobalScopeHost : Microsoft.JScript.GlobalScope {
  public GlobalScopeHost(Microsoft.JScript.GlobalScope parent) : base(parent, ((Microsoft.JScript.ScriptObject)parent).engine) {
  }
  public object ImportJSUtilPackage() {
    Microsoft.JScript.Package.JScriptPackage("JSUtil", ((Microsoft.JScript.ScriptObject)this).engine);
    return null;
  }
}
