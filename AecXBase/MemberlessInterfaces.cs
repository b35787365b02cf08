namespace AecXBase
{
    // Types the library names for its parameters and results, with neither class nor interface
    // of their own here: interfaces with no members.

    public interface AecLayoutNode
    {
    }

    public interface AecViewBlock
    {
    }

    public interface AecViewBlockDef
    {
    }

    public interface AecMVBlockDisplayRepDef
    {
    }

    public interface AecLayerOverrideSetting
    {
    }

    public interface AecLayerKey
    {
    }

    public interface AecDisplayComponent
    {
    }
}
