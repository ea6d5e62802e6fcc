/*
 * Runs JScript source through a static Eval on a new engine inside a pushed stack frame, and
 * lazily supplies an engine via INeedEngine.
 */
using System;
using Microsoft.JScript;
using Microsoft.JScript.Vsa;

namespace JSUtil {
  [Serializable]
  public class Util : INeedEngine {
    [NonSerialized]
    private VsaEngine engine;

    // Evaluates Jscript source code.
    [JSFunction(JSFunctionAttributeEnum.HasStackFrame)]
    public static object Eval(string s) {
      VsaEngine scriptEngine = VsaEngine.CreateEngineWithType(typeof(Util).TypeHandle);
      JSLocalField[] fields = new JSLocalField[] {
        new JSLocalField("s", typeof(string).TypeHandle, 0),
        new JSLocalField("return value", typeof(object).TypeHandle, 1)
      };
      StackFrame.PushStackFrameForStaticMethod(typeof(Util).TypeHandle, fields, scriptEngine);
      try {
        object[] locals = ((StackFrame)scriptEngine.ScriptObjectStackTop()).localVars;
        // Slots follow the field indexes declared above: 0 for s, 1 for the return value.
        locals[0] = s;
        locals[1] = null;
        return Microsoft.JScript.Eval.JScriptEvaluate(s, null, scriptEngine);
      } finally {
        // Runs even if evaluation throws, so the pushed frame is always removed.
        scriptEngine.PopScriptObject();
      }
    }

    public Util() {
    }

    VsaEngine INeedEngine.GetEngine() {
      // The engine field is not serialized, so a deserialized instance creates a new engine here.
      if (engine == null) {
        engine = VsaEngine.CreateEngineWithType(typeof(Util).TypeHandle);
      }
      return engine;
    }

    void INeedEngine.SetEngine(VsaEngine e) {
      engine = e;
    }
  }
}
