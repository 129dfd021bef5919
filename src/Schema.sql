create table Contacts (
    firstName varchar(100) not null,
    lastName varchar(100) not null
);

create table States (
    Id smallint,
    Name varchar(50) not null
);
