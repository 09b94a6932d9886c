Imports LightSwitchApplication
Imports LightSwitchApplication.WebApi

Public Class Smoke
    <Fact>
    Public Sub Works()
        Dim c = New ScheduleController()
        Dim before = c.GetData().Count
        Dim r = c.Crud(New ScheduleController.EditParams With {.action = "insert", .value = New ScheduleController.FormModel With {.Subject = "A", .StartTime = New Date(2026, 1, 1, 8, 0, 0, DateTimeKind.Utc), .EndTime = New Date(2026, 1, 1, 9, 0, 0, DateTimeKind.Utc)}})
        Assert.Equal(before + 1, r.Count)
        Dim id = r.Last().Id
        r = c.Crud(New ScheduleController.EditParams With {.action = "update", .value = New ScheduleController.FormModel With {.Id = id, .Subject = "B", .StartTime = New Date(2026, 1, 1, 8, 0, 0, DateTimeKind.Utc), .EndTime = New Date(2026, 1, 1, 9, 0, 0, DateTimeKind.Utc)}})
        Assert.Equal("B", r.Single(Function(x) x.Id = id).Subject)
        Using ctx = ServerApplicationContext.CreateContext()
            Dim d = ctx.DataWorkspace.EventsData
            Dim cat = d.Catagories.AddNew() : cat.CatagoryName = "C"
            Dim dep = d.Depts.AddNew() : dep.DepartmentName = "D"
            Dim s = d.Sites.AddNew() : s.SiteName = "S"
            Dim ev = d.EventItems.AddNew() : ev.EventName = "E" : ev.Catagory = cat : ev.Dept = dep : ev.Site = s
            Dim se = d.ScheduleEvents.AddNew() : se.EventItem = ev
            d.SaveChanges()
        End Using
        Using ctx = ServerApplicationContext.CreateContext()
            Dim d = ctx.DataWorkspace.EventsData
            Dim ev = d.EventItems.First()
            Assert.Equal("C", d.EventItems_Single(ev.ID).Catagory.CatagoryName)
            Assert.Equal(1, d.Catagories_Single(ev.Catagory.ID).EventItems.Count())
            Assert.Equal(1, ev.ScheduleEvents.Count())
            Assert.Null(d.Sites_SingleOrDefault(9999))
            Assert.Contains(Permissions.SecurityAdministration, Permissions.AllPermissions)
        End Using
    End Sub
End Class
