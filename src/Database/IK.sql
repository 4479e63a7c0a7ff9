-- HR database (IK): the staff that trips name as assigner and assignee.

CREATE TABLE TIK_PERSONEL (
    PERID int IDENTITY(1,1) PRIMARY KEY,
    PERADI nvarchar(100) NULL
)
