-- Procedure Marking schema (PostgreSQL): one row per scheduled time of a procedure for an inpatient.
CREATE TABLE IF NOT EXISTS PROCEDURE_SCHEDULE (
    PNC_SLNO          serial PRIMARY KEY,
    PR_SLNO           integer,
    IP_NO             varchar(20)  NOT NULL,
    PD_CODE           varchar(20)  NOT NULL,
    PDC_DESC          varchar(200) NOT NULL,
    FM_CODE           varchar(20),
    FMC_DESC          varchar(200),
    PNN_DAYS          integer,
    PND_DATE          timestamp(0) NOT NULL,
    PTD_DATETIME      timestamp(0) NOT NULL,
    PNC_GIVEN         char(1)      NOT NULL DEFAULT 'N',
    PTD_GIVENTIME     timestamp(0),
    PNC_GIVENUSER     varchar(100),
    PNC_GIVENUSERCODE varchar(20),
    PNC_GIVENREMARKS  varchar(500)
);
