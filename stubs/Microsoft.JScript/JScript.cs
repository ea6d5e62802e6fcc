// Stand-in for Microsoft.JScript, which Mono lacks: only what JSUtil calls, evaluating through Jint.
using System;
using System.Collections.Generic;
using Microsoft.JScript.Vsa;

namespace Microsoft.JScript
{
    public abstract class ScriptObject
    {
        public VsaEngine engine;
    }

    public class GlobalScope : ScriptObject
    {
        public GlobalScope(GlobalScope parent, VsaEngine engine)
        {
            this.engine = engine;
        }
    }

    public class StackFrame : ScriptObject
    {
        public object[] localVars;

        public static void PushStackFrameForStaticMethod(RuntimeTypeHandle thisclass, JSLocalField[] fields, VsaEngine engine)
        {
            engine.PushScriptObject(new StackFrame { engine = engine, localVars = new object[fields.Length] });
        }
    }

    public class JSLocalField
    {
        public JSLocalField(string name, RuntimeTypeHandle handle, int slotNumber)
        {
        }
    }

    public enum JSFunctionAttributeEnum
    {
        HasStackFrame = 8
    }

    [AttributeUsage(AttributeTargets.Method | AttributeTargets.Constructor)]
    public class JSFunctionAttribute : Attribute
    {
        public JSFunctionAttribute(JSFunctionAttributeEnum value)
        {
        }
    }

    public interface INeedEngine
    {
        VsaEngine GetEngine();
        void SetEngine(VsaEngine engine);
    }

    public static class Package
    {
        public static void JScriptPackage(string rootName, VsaEngine engine)
        {
        }
    }

    public static class Eval
    {
        // Runs the source in the engine's Jint interpreter; a number comes back as Double.
        public static object JScriptEvaluate(object source, object context, VsaEngine engine)
        {
            return engine.Script.Evaluate(source.ToString()).ToObject();
        }
    }
}

namespace Microsoft.JScript.Vsa
{
    public class VsaEngine
    {
        internal readonly Jint.Engine Script = new Jint.Engine();
        private readonly Stack<ScriptObject> scopes = new Stack<ScriptObject>();

        public static VsaEngine CreateEngineWithType(RuntimeTypeHandle type)
        {
            return new VsaEngine();
        }

        public ScriptObject ScriptObjectStackTop()
        {
            return scopes.Peek();
        }

        public ScriptObject PopScriptObject()
        {
            return scopes.Pop();
        }

        internal void PushScriptObject(ScriptObject scope)
        {
            scopes.Push(scope);
        }
    }
}
