Friend NotInheritable Class AllocationResult
End Class
