namespace NorsaNiaExe;

/// <summary>A row of the bench's grid list (Form1.gridDataList); nothing fills it.</summary>
public class Person
{
}
