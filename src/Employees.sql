CREATE TABLE IF NOT EXISTS employees (
    employeeid serial PRIMARY KEY,
    firstname varchar(50),
    lastname varchar(50),
    birthdate date,
    notes text,
    photo bytea
);
